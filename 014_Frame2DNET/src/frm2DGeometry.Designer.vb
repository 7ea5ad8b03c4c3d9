<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm2DGeometry
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBar As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewNodes As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewMembers As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewSupports As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewStructure As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHTMLhelp_1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHTMLhelpM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public dlgSave As System.Windows.Forms.SaveFileDialog
	Public WithEvents txt_E_Young As System.Windows.Forms.TextBox
	Public WithEvents Combo_sect As System.Windows.Forms.ComboBox
	Public WithEvents lst_sections As System.Windows.Forms.ListBox
	Public WithEvents optMinorAxis As System.Windows.Forms.RadioButton
	Public WithEvents optMajorAxis As System.Windows.Forms.RadioButton
	Public WithEvents _lblBendingAxis_0 As System.Windows.Forms.Label
	Public WithEvents Picture2 As System.Windows.Forms.Panel
	Public WithEvents optUnitsmm As System.Windows.Forms.RadioButton
	Public WithEvents optUnitsmetres As System.Windows.Forms.RadioButton
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame3D2 As System.Windows.Forms.Panel
    Public WithEvents optmm_ As System.Windows.Forms.RadioButton
    Public WithEvents optMetres As System.Windows.Forms.RadioButton
    Public WithEvents fraUserUnits As System.Windows.Forms.GroupBox
    Public WithEvents optIy As System.Windows.Forms.RadioButton
    Public WithEvents optIz As System.Windows.Forms.RadioButton
    Public WithEvents fraBendAxis As System.Windows.Forms.GroupBox
    Public WithEvents cmdSecData As System.Windows.Forms.Button
    Public WithEvents comboSecData As System.Windows.Forms.ComboBox
    Public WithEvents txtSecData_4 As System.Windows.Forms.TextBox
    Public WithEvents txtSecData_3 As System.Windows.Forms.TextBox
    Public WithEvents txtSecData_2 As System.Windows.Forms.TextBox
    Public WithEvents txtSecData_1 As System.Windows.Forms.TextBox
    Public WithEvents txtSecData_0 As System.Windows.Forms.TextBox
    Public WithEvents imgShape_4 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_3 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_2 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_1 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_0 As System.Windows.Forms.PictureBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblSecData_4 As System.Windows.Forms.Label
    Public WithEvents lblSecData_3 As System.Windows.Forms.Label
    Public WithEvents lblSecData_2 As System.Windows.Forms.Label
    Public WithEvents lblSecData_1 As System.Windows.Forms.Label
    Public WithEvents lblSecData_0 As System.Windows.Forms.Label
    Public WithEvents Frame3D1 As System.Windows.Forms.Panel
    Public WithEvents cmd_to_structure As System.Windows.Forms.Button
    Public WithEvents cmd_to_loading As System.Windows.Forms.Button
    Public WithEvents _lbl_Eyoung_2 As System.Windows.Forms.Label
    Public WithEvents lbl_Eyoung_1 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents _lbl_Eyoung_0 As System.Windows.Forms.Label
    Public WithEvents lbl_error As System.Windows.Forms.Label
    Public WithEvents lbl_instructions_1 As System.Windows.Forms.Label
    Public WithEvents lbl_instructions_0 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm2DGeometry))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._Label3_0 = New System.Windows.Forms.Label()
        Me.fraUserUnits = New System.Windows.Forms.GroupBox()
        Me.optmm_ = New System.Windows.Forms.RadioButton()
        Me.optMetres = New System.Windows.Forms.RadioButton()
        Me.fraBendAxis = New System.Windows.Forms.GroupBox()
        Me.optIy = New System.Windows.Forms.RadioButton()
        Me.optIz = New System.Windows.Forms.RadioButton()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBar = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewNodes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewMembers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewSupports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewStructure = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHTMLhelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuHTMLhelp_1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.txt_E_Young = New System.Windows.Forms.TextBox()
        Me.Frame3D2 = New System.Windows.Forms.Panel()
        Me.Combo_sect = New System.Windows.Forms.ComboBox()
        Me.lst_sections = New System.Windows.Forms.ListBox()
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.optMinorAxis = New System.Windows.Forms.RadioButton()
        Me.optMajorAxis = New System.Windows.Forms.RadioButton()
        Me._lblBendingAxis_0 = New System.Windows.Forms.Label()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.optUnitsmm = New System.Windows.Forms.RadioButton()
        Me.optUnitsmetres = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frame3D1 = New System.Windows.Forms.Panel()
        Me.cmdSecData = New System.Windows.Forms.Button()
        Me.comboSecData = New System.Windows.Forms.ComboBox()
        Me.txtSecData_4 = New System.Windows.Forms.TextBox()
        Me.txtSecData_3 = New System.Windows.Forms.TextBox()
        Me.txtSecData_2 = New System.Windows.Forms.TextBox()
        Me.txtSecData_1 = New System.Windows.Forms.TextBox()
        Me.txtSecData_0 = New System.Windows.Forms.TextBox()
        Me.imgShape_4 = New System.Windows.Forms.PictureBox()
        Me.imgShape_3 = New System.Windows.Forms.PictureBox()
        Me.imgShape_2 = New System.Windows.Forms.PictureBox()
        Me.imgShape_1 = New System.Windows.Forms.PictureBox()
        Me.imgShape_0 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSecData_4 = New System.Windows.Forms.Label()
        Me.lblSecData_3 = New System.Windows.Forms.Label()
        Me.lblSecData_2 = New System.Windows.Forms.Label()
        Me.lblSecData_1 = New System.Windows.Forms.Label()
        Me.lblSecData_0 = New System.Windows.Forms.Label()
        Me.cmd_to_structure = New System.Windows.Forms.Button()
        Me.cmd_to_loading = New System.Windows.Forms.Button()
        Me._lbl_Eyoung_2 = New System.Windows.Forms.Label()
        Me.lbl_Eyoung_1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me._lbl_Eyoung_0 = New System.Windows.Forms.Label()
        Me.lbl_error = New System.Windows.Forms.Label()
        Me.lbl_instructions_1 = New System.Windows.Forms.Label()
        Me.lbl_instructions_0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grid_geometry = New System.Windows.Forms.DataGridView()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.fraUserUnits.SuspendLayout()
        Me.fraBendAxis.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.Frame3D2.SuspendLayout()
        Me.Picture2.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.Frame3D1.SuspendLayout()
        CType(Me.imgShape_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_geometry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Label3_0
        '
        Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label3_0.Location = New System.Drawing.Point(8, 5)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_0.Size = New System.Drawing.Size(70, 28)
        Me._Label3_0.TabIndex = 24
        Me._Label3_0.Text = "Analysis length units"
        Me.ToolTip1.SetToolTip(Me._Label3_0, "Converts units in the data file used below")
        '
        'fraUserUnits
        '
        Me.fraUserUnits.BackColor = System.Drawing.SystemColors.Control
        Me.fraUserUnits.Controls.Add(Me.optmm_)
        Me.fraUserUnits.Controls.Add(Me.optMetres)
        Me.fraUserUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraUserUnits.Location = New System.Drawing.Point(273, 68)
        Me.fraUserUnits.Name = "fraUserUnits"
        Me.fraUserUnits.Padding = New System.Windows.Forms.Padding(0)
        Me.fraUserUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraUserUnits.Size = New System.Drawing.Size(79, 55)
        Me.fraUserUnits.TabIndex = 38
        Me.fraUserUnits.TabStop = False
        Me.fraUserUnits.Text = "Units"
        Me.ToolTip1.SetToolTip(Me.fraUserUnits, " Units are required for code checks ")
        '
        'optmm_
        '
        Me.optmm_.BackColor = System.Drawing.SystemColors.Control
        Me.optmm_.Cursor = System.Windows.Forms.Cursors.Default
        Me.optmm_.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optmm_.Location = New System.Drawing.Point(9, 33)
        Me.optmm_.Name = "optmm_"
        Me.optmm_.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optmm_.Size = New System.Drawing.Size(52, 19)
        Me.optmm_.TabIndex = 42
        Me.optmm_.TabStop = True
        Me.optmm_.Text = "mm"
        Me.optmm_.UseVisualStyleBackColor = False
        '
        'optMetres
        '
        Me.optMetres.BackColor = System.Drawing.SystemColors.Control
        Me.optMetres.Checked = True
        Me.optMetres.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMetres.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMetres.Location = New System.Drawing.Point(9, 15)
        Me.optMetres.Name = "optMetres"
        Me.optMetres.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMetres.Size = New System.Drawing.Size(58, 19)
        Me.optMetres.TabIndex = 41
        Me.optMetres.TabStop = True
        Me.optMetres.Text = "metres"
        Me.optMetres.UseVisualStyleBackColor = False
        '
        'fraBendAxis
        '
        Me.fraBendAxis.BackColor = System.Drawing.SystemColors.Control
        Me.fraBendAxis.Controls.Add(Me.optIy)
        Me.fraBendAxis.Controls.Add(Me.optIz)
        Me.fraBendAxis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBendAxis.Location = New System.Drawing.Point(273, 9)
        Me.fraBendAxis.Name = "fraBendAxis"
        Me.fraBendAxis.Padding = New System.Windows.Forms.Padding(0)
        Me.fraBendAxis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraBendAxis.Size = New System.Drawing.Size(79, 55)
        Me.fraBendAxis.TabIndex = 32
        Me.fraBendAxis.TabStop = False
        Me.fraBendAxis.Text = "Bending axis"
        Me.ToolTip1.SetToolTip(Me.fraBendAxis, """ Bending axis is the axis about which analysis moments are applied or generated " & _
        "")
        '
        'optIy
        '
        Me.optIy.BackColor = System.Drawing.SystemColors.Control
        Me.optIy.Cursor = System.Windows.Forms.Cursors.Default
        Me.optIy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optIy.Location = New System.Drawing.Point(9, 34)
        Me.optIy.Name = "optIy"
        Me.optIy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optIy.Size = New System.Drawing.Size(49, 19)
        Me.optIy.TabIndex = 40
        Me.optIy.TabStop = True
        Me.optIy.Text = "Y-Y"
        Me.optIy.UseVisualStyleBackColor = False
        '
        'optIz
        '
        Me.optIz.BackColor = System.Drawing.SystemColors.Control
        Me.optIz.Checked = True
        Me.optIz.Cursor = System.Windows.Forms.Cursors.Default
        Me.optIz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optIz.Location = New System.Drawing.Point(9, 15)
        Me.optIz.Name = "optIz"
        Me.optIz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optIz.Size = New System.Drawing.Size(58, 19)
        Me.optIz.TabIndex = 39
        Me.optIz.TabStop = True
        Me.optIz.Text = "Z-Z"
        Me.optIz.UseVisualStyleBackColor = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuViewM, Me.mnuViewStructure, Me.mnuHTMLhelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(779, 24)
        Me.MainMenu1.TabIndex = 39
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
        'mnuViewStructure
        '
        Me.mnuViewStructure.Name = "mnuViewStructure"
        Me.mnuViewStructure.Size = New System.Drawing.Size(97, 20)
        Me.mnuViewStructure.Text = "View structure "
        '
        'mnuHTMLhelpM
        '
        Me.mnuHTMLhelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me._mnuHTMLhelp_1, Me.mnuHelpAbout})
        Me.mnuHTMLhelpM.Name = "mnuHTMLhelpM"
        Me.mnuHTMLhelpM.Size = New System.Drawing.Size(44, 20)
        Me.mnuHTMLhelpM.Text = "Help"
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
        'txt_E_Young
        '
        Me.txt_E_Young.AcceptsReturn = True
        Me.txt_E_Young.BackColor = System.Drawing.SystemColors.Window
        Me.txt_E_Young.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_E_Young.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_E_Young.Location = New System.Drawing.Point(585, 287)
        Me.txt_E_Young.MaxLength = 0
        Me.txt_E_Young.Name = "txt_E_Young"
        Me.txt_E_Young.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_E_Young.Size = New System.Drawing.Size(118, 20)
        Me.txt_E_Young.TabIndex = 31
        '
        'Frame3D2
        '
        Me.Frame3D2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3D2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Frame3D2.Controls.Add(Me.Combo_sect)
        Me.Frame3D2.Controls.Add(Me.lst_sections)
        Me.Frame3D2.Controls.Add(Me.Picture2)
        Me.Frame3D2.Controls.Add(Me.Picture1)
        Me.Frame3D2.Controls.Add(Me.Label2)
        Me.Frame3D2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame3D2.ForeColor = System.Drawing.Color.Black
        Me.Frame3D2.Location = New System.Drawing.Point(180, 378)
        Me.Frame3D2.Name = "Frame3D2"
        Me.Frame3D2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3D2.Size = New System.Drawing.Size(157, 290)
        Me.Frame3D2.TabIndex = 25
        Me.Frame3D2.TabStop = True
        '
        'Combo_sect
        '
        Me.Combo_sect.BackColor = System.Drawing.SystemColors.Control
        Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_sect.Location = New System.Drawing.Point(6, 122)
        Me.Combo_sect.Name = "Combo_sect"
        Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_sect.Size = New System.Drawing.Size(143, 21)
        Me.Combo_sect.TabIndex = 29
        Me.Combo_sect.Text = "British"
        '
        'lst_sections
        '
        Me.lst_sections.BackColor = System.Drawing.SystemColors.Window
        Me.lst_sections.Cursor = System.Windows.Forms.Cursors.Default
        Me.lst_sections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lst_sections.Location = New System.Drawing.Point(6, 144)
        Me.lst_sections.Name = "lst_sections"
        Me.lst_sections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lst_sections.Size = New System.Drawing.Size(142, 134)
        Me.lst_sections.TabIndex = 28
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.SystemColors.Control
        Me.Picture2.Controls.Add(Me.optMinorAxis)
        Me.Picture2.Controls.Add(Me.optMajorAxis)
        Me.Picture2.Controls.Add(Me._lblBendingAxis_0)
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture2.Location = New System.Drawing.Point(7, 48)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(141, 39)
        Me.Picture2.TabIndex = 0
        Me.Picture2.TabStop = True
        '
        'optMinorAxis
        '
        Me.optMinorAxis.BackColor = System.Drawing.SystemColors.Control
        Me.optMinorAxis.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMinorAxis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMinorAxis.Location = New System.Drawing.Point(74, 19)
        Me.optMinorAxis.Name = "optMinorAxis"
        Me.optMinorAxis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMinorAxis.Size = New System.Drawing.Size(54, 18)
        Me.optMinorAxis.TabIndex = 46
        Me.optMinorAxis.TabStop = True
        Me.optMinorAxis.Text = "minor"
        Me.optMinorAxis.UseVisualStyleBackColor = False
        '
        'optMajorAxis
        '
        Me.optMajorAxis.BackColor = System.Drawing.SystemColors.Control
        Me.optMajorAxis.Checked = True
        Me.optMajorAxis.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMajorAxis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMajorAxis.Location = New System.Drawing.Point(74, 3)
        Me.optMajorAxis.Name = "optMajorAxis"
        Me.optMajorAxis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMajorAxis.Size = New System.Drawing.Size(53, 18)
        Me.optMajorAxis.TabIndex = 45
        Me.optMajorAxis.TabStop = True
        Me.optMajorAxis.Text = "major"
        Me.optMajorAxis.UseVisualStyleBackColor = False
        '
        '_lblBendingAxis_0
        '
        Me._lblBendingAxis_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblBendingAxis_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBendingAxis_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblBendingAxis_0.Location = New System.Drawing.Point(7, 3)
        Me._lblBendingAxis_0.Name = "_lblBendingAxis_0"
        Me._lblBendingAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBendingAxis_0.Size = New System.Drawing.Size(51, 33)
        Me._lblBendingAxis_0.TabIndex = 27
        Me._lblBendingAxis_0.Tag = "DBTTip: Bending axis is the axis ABOUT which analysis moments are applied or gene" & _
    "rated "
        Me._lblBendingAxis_0.Text = "Bending axis"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.Controls.Add(Me.optUnitsmm)
        Me.Picture1.Controls.Add(Me.optUnitsmetres)
        Me.Picture1.Controls.Add(Me._Label3_0)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(6, 4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(142, 40)
        Me.Picture1.TabIndex = 26
        Me.Picture1.TabStop = True
        '
        'optUnitsmm
        '
        Me.optUnitsmm.BackColor = System.Drawing.SystemColors.Control
        Me.optUnitsmm.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnitsmm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnitsmm.Location = New System.Drawing.Point(77, 18)
        Me.optUnitsmm.Name = "optUnitsmm"
        Me.optUnitsmm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnitsmm.Size = New System.Drawing.Size(49, 20)
        Me.optUnitsmm.TabIndex = 44
        Me.optUnitsmm.TabStop = True
        Me.optUnitsmm.Text = "mm"
        Me.optUnitsmm.UseVisualStyleBackColor = False
        '
        'optUnitsmetres
        '
        Me.optUnitsmetres.BackColor = System.Drawing.SystemColors.Control
        Me.optUnitsmetres.Checked = True
        Me.optUnitsmetres.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnitsmetres.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnitsmetres.Location = New System.Drawing.Point(77, 3)
        Me.optUnitsmetres.Name = "optUnitsmetres"
        Me.optUnitsmetres.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnitsmetres.Size = New System.Drawing.Size(61, 18)
        Me.optUnitsmetres.TabIndex = 43
        Me.optUnitsmetres.TabStop = True
        Me.optUnitsmetres.Text = "metres"
        Me.optUnitsmetres.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(141, 29)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Select axis and units BEFORE clicking on section"
        '
        'Frame3D1
        '
        Me.Frame3D1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Frame3D1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Frame3D1.Controls.Add(Me.fraUserUnits)
        Me.Frame3D1.Controls.Add(Me.fraBendAxis)
        Me.Frame3D1.Controls.Add(Me.cmdSecData)
        Me.Frame3D1.Controls.Add(Me.comboSecData)
        Me.Frame3D1.Controls.Add(Me.txtSecData_4)
        Me.Frame3D1.Controls.Add(Me.txtSecData_3)
        Me.Frame3D1.Controls.Add(Me.txtSecData_2)
        Me.Frame3D1.Controls.Add(Me.txtSecData_1)
        Me.Frame3D1.Controls.Add(Me.txtSecData_0)
        Me.Frame3D1.Controls.Add(Me.imgShape_4)
        Me.Frame3D1.Controls.Add(Me.imgShape_3)
        Me.Frame3D1.Controls.Add(Me.imgShape_2)
        Me.Frame3D1.Controls.Add(Me.imgShape_1)
        Me.Frame3D1.Controls.Add(Me.imgShape_0)
        Me.Frame3D1.Controls.Add(Me.Label7)
        Me.Frame3D1.Controls.Add(Me.Label4)
        Me.Frame3D1.Controls.Add(Me.lblSecData_4)
        Me.Frame3D1.Controls.Add(Me.lblSecData_3)
        Me.Frame3D1.Controls.Add(Me.lblSecData_2)
        Me.Frame3D1.Controls.Add(Me.lblSecData_1)
        Me.Frame3D1.Controls.Add(Me.lblSecData_0)
        Me.Frame3D1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame3D1.ForeColor = System.Drawing.Color.Black
        Me.Frame3D1.Location = New System.Drawing.Point(349, 378)
        Me.Frame3D1.Name = "Frame3D1"
        Me.Frame3D1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3D1.Size = New System.Drawing.Size(381, 166)
        Me.Frame3D1.TabIndex = 9
        Me.Frame3D1.TabStop = True
        '
        'cmdSecData
        '
        Me.cmdSecData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSecData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSecData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSecData.Location = New System.Drawing.Point(273, 133)
        Me.cmdSecData.Name = "cmdSecData"
        Me.cmdSecData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSecData.Size = New System.Drawing.Size(78, 23)
        Me.cmdSecData.TabIndex = 21
        Me.cmdSecData.Text = "Enter"
        Me.cmdSecData.UseVisualStyleBackColor = True
        '
        'comboSecData
        '
        Me.comboSecData.BackColor = System.Drawing.Color.White
        Me.comboSecData.Cursor = System.Windows.Forms.Cursors.Default
        Me.comboSecData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comboSecData.Location = New System.Drawing.Point(96, 20)
        Me.comboSecData.Name = "comboSecData"
        Me.comboSecData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.comboSecData.Size = New System.Drawing.Size(107, 21)
        Me.comboSecData.TabIndex = 20
        Me.comboSecData.Text = "I beam (rolled)"
        '
        'txtSecData_4
        '
        Me.txtSecData_4.AcceptsReturn = True
        Me.txtSecData_4.BackColor = System.Drawing.SystemColors.Window
        Me.txtSecData_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSecData_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSecData_4.Location = New System.Drawing.Point(79, 134)
        Me.txtSecData_4.MaxLength = 0
        Me.txtSecData_4.Name = "txtSecData_4"
        Me.txtSecData_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSecData_4.Size = New System.Drawing.Size(52, 20)
        Me.txtSecData_4.TabIndex = 19
        Me.txtSecData_4.Text = " "
        '
        'txtSecData_3
        '
        Me.txtSecData_3.AcceptsReturn = True
        Me.txtSecData_3.BackColor = System.Drawing.SystemColors.Window
        Me.txtSecData_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSecData_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSecData_3.Location = New System.Drawing.Point(79, 112)
        Me.txtSecData_3.MaxLength = 0
        Me.txtSecData_3.Name = "txtSecData_3"
        Me.txtSecData_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSecData_3.Size = New System.Drawing.Size(52, 20)
        Me.txtSecData_3.TabIndex = 18
        Me.txtSecData_3.Text = " "
        '
        'txtSecData_2
        '
        Me.txtSecData_2.AcceptsReturn = True
        Me.txtSecData_2.BackColor = System.Drawing.SystemColors.Window
        Me.txtSecData_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSecData_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSecData_2.Location = New System.Drawing.Point(79, 89)
        Me.txtSecData_2.MaxLength = 0
        Me.txtSecData_2.Name = "txtSecData_2"
        Me.txtSecData_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSecData_2.Size = New System.Drawing.Size(52, 20)
        Me.txtSecData_2.TabIndex = 17
        Me.txtSecData_2.Text = " "
        '
        'txtSecData_1
        '
        Me.txtSecData_1.AcceptsReturn = True
        Me.txtSecData_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtSecData_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSecData_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSecData_1.Location = New System.Drawing.Point(79, 67)
        Me.txtSecData_1.MaxLength = 0
        Me.txtSecData_1.Name = "txtSecData_1"
        Me.txtSecData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSecData_1.Size = New System.Drawing.Size(52, 20)
        Me.txtSecData_1.TabIndex = 16
        Me.txtSecData_1.Text = " "
        '
        'txtSecData_0
        '
        Me.txtSecData_0.AcceptsReturn = True
        Me.txtSecData_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtSecData_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSecData_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSecData_0.Location = New System.Drawing.Point(79, 45)
        Me.txtSecData_0.MaxLength = 0
        Me.txtSecData_0.Name = "txtSecData_0"
        Me.txtSecData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSecData_0.Size = New System.Drawing.Size(126, 20)
        Me.txtSecData_0.TabIndex = 15
        Me.txtSecData_0.Text = " "
        '
        'imgShape_4
        '
        Me.imgShape_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgShape_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_4.Image = CType(resources.GetObject("imgShape_4.Image"), System.Drawing.Image)
        Me.imgShape_4.Location = New System.Drawing.Point(215, 14)
        Me.imgShape_4.Name = "imgShape_4"
        Me.imgShape_4.Size = New System.Drawing.Size(32, 32)
        Me.imgShape_4.TabIndex = 39
        Me.imgShape_4.TabStop = False
        '
        'imgShape_3
        '
        Me.imgShape_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgShape_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_3.Image = CType(resources.GetObject("imgShape_3.Image"), System.Drawing.Image)
        Me.imgShape_3.Location = New System.Drawing.Point(215, 14)
        Me.imgShape_3.Name = "imgShape_3"
        Me.imgShape_3.Size = New System.Drawing.Size(32, 32)
        Me.imgShape_3.TabIndex = 40
        Me.imgShape_3.TabStop = False
        '
        'imgShape_2
        '
        Me.imgShape_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgShape_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_2.Image = CType(resources.GetObject("imgShape_2.Image"), System.Drawing.Image)
        Me.imgShape_2.Location = New System.Drawing.Point(215, 14)
        Me.imgShape_2.Name = "imgShape_2"
        Me.imgShape_2.Size = New System.Drawing.Size(32, 32)
        Me.imgShape_2.TabIndex = 41
        Me.imgShape_2.TabStop = False
        '
        'imgShape_1
        '
        Me.imgShape_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgShape_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_1.Image = CType(resources.GetObject("imgShape_1.Image"), System.Drawing.Image)
        Me.imgShape_1.Location = New System.Drawing.Point(215, 14)
        Me.imgShape_1.Name = "imgShape_1"
        Me.imgShape_1.Size = New System.Drawing.Size(32, 32)
        Me.imgShape_1.TabIndex = 42
        Me.imgShape_1.TabStop = False
        '
        'imgShape_0
        '
        Me.imgShape_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgShape_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_0.Image = CType(resources.GetObject("imgShape_0.Image"), System.Drawing.Image)
        Me.imgShape_0.Location = New System.Drawing.Point(215, 14)
        Me.imgShape_0.Name = "imgShape_0"
        Me.imgShape_0.Size = New System.Drawing.Size(32, 32)
        Me.imgShape_0.TabIndex = 43
        Me.imgShape_0.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(8, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(78, 14)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Section shape"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(140, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(113, 65)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "To apply calculated properties, select member(s), amend data if required then pre" & _
    "ss Enter."
        '
        'lblSecData_4
        '
        Me.lblSecData_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecData_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecData_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSecData_4.Location = New System.Drawing.Point(12, 137)
        Me.lblSecData_4.Name = "lblSecData_4"
        Me.lblSecData_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecData_4.Size = New System.Drawing.Size(64, 14)
        Me.lblSecData_4.TabIndex = 14
        Me.lblSecData_4.Text = "t web"
        '
        'lblSecData_3
        '
        Me.lblSecData_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecData_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecData_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSecData_3.Location = New System.Drawing.Point(10, 115)
        Me.lblSecData_3.Name = "lblSecData_3"
        Me.lblSecData_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecData_3.Size = New System.Drawing.Size(66, 15)
        Me.lblSecData_3.TabIndex = 13
        Me.lblSecData_3.Text = "T flange"
        '
        'lblSecData_2
        '
        Me.lblSecData_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecData_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecData_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSecData_2.Location = New System.Drawing.Point(10, 92)
        Me.lblSecData_2.Name = "lblSecData_2"
        Me.lblSecData_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecData_2.Size = New System.Drawing.Size(66, 15)
        Me.lblSecData_2.TabIndex = 12
        Me.lblSecData_2.Text = "Breadth"
        '
        'lblSecData_1
        '
        Me.lblSecData_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecData_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecData_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSecData_1.Location = New System.Drawing.Point(10, 70)
        Me.lblSecData_1.Name = "lblSecData_1"
        Me.lblSecData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecData_1.Size = New System.Drawing.Size(66, 14)
        Me.lblSecData_1.TabIndex = 11
        Me.lblSecData_1.Text = "Depth"
        '
        'lblSecData_0
        '
        Me.lblSecData_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecData_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecData_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSecData_0.Location = New System.Drawing.Point(10, 46)
        Me.lblSecData_0.Name = "lblSecData_0"
        Me.lblSecData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecData_0.Size = New System.Drawing.Size(66, 17)
        Me.lblSecData_0.TabIndex = 10
        Me.lblSecData_0.Text = "Description"
        '
        'cmd_to_structure
        '
        Me.cmd_to_structure.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_to_structure.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_to_structure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_to_structure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_to_structure.Location = New System.Drawing.Point(465, 643)
        Me.cmd_to_structure.Name = "cmd_to_structure"
        Me.cmd_to_structure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_to_structure.Size = New System.Drawing.Size(116, 25)
        Me.cmd_to_structure.TabIndex = 5
        Me.cmd_to_structure.Text = "<< to structure"
        Me.cmd_to_structure.UseVisualStyleBackColor = True
        '
        'cmd_to_loading
        '
        Me.cmd_to_loading.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_to_loading.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_to_loading.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_to_loading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_to_loading.Location = New System.Drawing.Point(603, 643)
        Me.cmd_to_loading.Name = "cmd_to_loading"
        Me.cmd_to_loading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_to_loading.Size = New System.Drawing.Size(116, 25)
        Me.cmd_to_loading.TabIndex = 4
        Me.cmd_to_loading.Text = "to loading >>"
        Me.cmd_to_loading.UseVisualStyleBackColor = True
        '
        '_lbl_Eyoung_2
        '
        Me._lbl_Eyoung_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_Eyoung_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_Eyoung_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_Eyoung_2.Location = New System.Drawing.Point(582, 347)
        Me._lbl_Eyoung_2.Name = "_lbl_Eyoung_2"
        Me._lbl_Eyoung_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_Eyoung_2.Size = New System.Drawing.Size(109, 22)
        Me._lbl_Eyoung_2.TabIndex = 35
        Me._lbl_Eyoung_2.Text = "205e3 N/mm2 (MPa)"
        '
        'lbl_Eyoung_1
        '
        Me.lbl_Eyoung_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Eyoung_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Eyoung_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Eyoung_1.Location = New System.Drawing.Point(582, 335)
        Me.lbl_Eyoung_1.Name = "lbl_Eyoung_1"
        Me.lbl_Eyoung_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Eyoung_1.Size = New System.Drawing.Size(109, 19)
        Me.lbl_Eyoung_1.TabIndex = 34
        Me.lbl_Eyoung_1.Text = "205e6 kN/m2 (kPa)"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(581, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(149, 74)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Units for Youngs modulus and section dimensions must match analysis length and me" & _
    "mber loads units"
        '
        'Image1
        '
        Me.Image1.BackColor = System.Drawing.Color.White
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(581, 113)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(149, 144)
        Me.Image1.TabIndex = 38
        Me.Image1.TabStop = False
        '
        '_lbl_Eyoung_0
        '
        Me._lbl_Eyoung_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_Eyoung_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_Eyoung_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_Eyoung_0.Location = New System.Drawing.Point(582, 308)
        Me._lbl_Eyoung_0.Name = "_lbl_Eyoung_0"
        Me._lbl_Eyoung_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_Eyoung_0.Size = New System.Drawing.Size(103, 31)
        Me._lbl_Eyoung_0.TabIndex = 8
        Me._lbl_Eyoung_0.Text = "E steel =           205e9 N/m2   (Pa)"
        '
        'lbl_error
        '
        Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_error.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_error.ForeColor = System.Drawing.Color.White
        Me.lbl_error.Location = New System.Drawing.Point(346, 561)
        Me.lbl_error.Name = "lbl_error"
        Me.lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_error.Size = New System.Drawing.Size(337, 19)
        Me.lbl_error.TabIndex = 6
        Me.lbl_error.Text = " "
        Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_instructions_1
        '
        Me.lbl_instructions_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_instructions_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_instructions_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_instructions_1.Location = New System.Drawing.Point(6, 575)
        Me.lbl_instructions_1.Name = "lbl_instructions_1"
        Me.lbl_instructions_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_instructions_1.Size = New System.Drawing.Size(157, 63)
        Me.lbl_instructions_1.TabIndex = 3
        Me.lbl_instructions_1.Text = "Member end release codes are:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " continuous = 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " pinne" & _
    "d = 0"
        '
        'lbl_instructions_0
        '
        Me.lbl_instructions_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_instructions_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_instructions_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_instructions_0.Location = New System.Drawing.Point(6, 386)
        Me.lbl_instructions_0.Name = "lbl_instructions_0"
        Me.lbl_instructions_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_instructions_0.Size = New System.Drawing.Size(164, 169)
        Me.lbl_instructions_0.TabIndex = 2
        Me.lbl_instructions_0.Text = resources.GetString("lbl_instructions_0.Text")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(583, 269)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(121, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Young's Modulus (E) "
        '
        'grid_geometry
        '
        Me.grid_geometry.AllowUserToAddRows = False
        Me.grid_geometry.AllowUserToDeleteRows = False
        Me.grid_geometry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_geometry.Location = New System.Drawing.Point(9, 36)
        Me.grid_geometry.Name = "grid_geometry"
        Me.grid_geometry.Size = New System.Drawing.Size(566, 331)
        Me.grid_geometry.TabIndex = 40
        '
        'frm2DGeometry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(779, 680)
        Me.ControlBox = False
        Me.Controls.Add(Me.grid_geometry)
        Me.Controls.Add(Me.txt_E_Young)
        Me.Controls.Add(Me.Frame3D2)
        Me.Controls.Add(Me.Frame3D1)
        Me.Controls.Add(Me.cmd_to_structure)
        Me.Controls.Add(Me.cmd_to_loading)
        Me.Controls.Add(Me._lbl_Eyoung_2)
        Me.Controls.Add(Me.lbl_Eyoung_1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me._lbl_Eyoung_0)
        Me.Controls.Add(Me.lbl_error)
        Me.Controls.Add(Me.lbl_instructions_1)
        Me.Controls.Add(Me.lbl_instructions_0)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(12, 97)
        Me.Name = "frm2DGeometry"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "2D frame - Member properties"
        Me.fraUserUnits.ResumeLayout(False)
        Me.fraBendAxis.ResumeLayout(False)
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame3D2.ResumeLayout(False)
        Me.Picture2.ResumeLayout(False)
        Me.Picture1.ResumeLayout(False)
        Me.Frame3D1.ResumeLayout(False)
        Me.Frame3D1.PerformLayout()
        CType(Me.imgShape_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_geometry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grid_geometry As System.Windows.Forms.DataGridView
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
#End Region
End Class
