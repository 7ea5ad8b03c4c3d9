<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_plates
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
    Public WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnufile_3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public dlgOpen As System.Windows.Forms.OpenFileDialog
	Public dlgSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents lblResults_0 As System.Windows.Forms.Label
    Public WithEvents lblResults_1 As System.Windows.Forms.Label
    Public WithEvents lblResults_2 As System.Windows.Forms.Label
    Public WithEvents lblResults_3 As System.Windows.Forms.Label
    Public WithEvents lblResults_4 As System.Windows.Forms.Label
    Public WithEvents lblResults_5 As System.Windows.Forms.Label
    Public WithEvents lblResults_6 As System.Windows.Forms.Label
    Public WithEvents lblResults_7 As System.Windows.Forms.Label
    Public WithEvents lblResults_8 As System.Windows.Forms.Label
    Public WithEvents lblResults_9 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents txt_input_4 As System.Windows.Forms.TextBox
    Public WithEvents txt_input_3 As System.Windows.Forms.TextBox
    Public WithEvents txt_input_5 As System.Windows.Forms.TextBox
    Public WithEvents lblIn_3 As System.Windows.Forms.Label
    Public WithEvents lblIn_4 As System.Windows.Forms.Label
    Public WithEvents lblIn_5 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents txt_input_0 As System.Windows.Forms.TextBox
    Public WithEvents txt_input_1 As System.Windows.Forms.TextBox
    Public WithEvents txt_input_2 As System.Windows.Forms.TextBox
    Public WithEvents lblIn_1 As System.Windows.Forms.Label
    Public WithEvents lblIn_0 As System.Windows.Forms.Label
    Public WithEvents lblIn_2 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents lblError As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_plates))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnufile_3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecentFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.lblResults_0 = New System.Windows.Forms.Label()
        Me.lblResults_1 = New System.Windows.Forms.Label()
        Me.lblResults_2 = New System.Windows.Forms.Label()
        Me.lblResults_3 = New System.Windows.Forms.Label()
        Me.lblResults_4 = New System.Windows.Forms.Label()
        Me.lblResults_5 = New System.Windows.Forms.Label()
        Me.lblResults_6 = New System.Windows.Forms.Label()
        Me.lblResults_7 = New System.Windows.Forms.Label()
        Me.lblResults_8 = New System.Windows.Forms.Label()
        Me.lblResults_9 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txt_input_4 = New System.Windows.Forms.TextBox()
        Me.txt_input_3 = New System.Windows.Forms.TextBox()
        Me.txt_input_5 = New System.Windows.Forms.TextBox()
        Me.lblIn_3 = New System.Windows.Forms.Label()
        Me.lblIn_4 = New System.Windows.Forms.Label()
        Me.lblIn_5 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txt_input_0 = New System.Windows.Forms.TextBox()
        Me.txt_input_1 = New System.Windows.Forms.TextBox()
        Me.txt_input_2 = New System.Windows.Forms.TextBox()
        Me.lblIn_1 = New System.Windows.Forms.Label()
        Me.lblIn_0 = New System.Windows.Forms.Label()
        Me.lblIn_2 = New System.Windows.Forms.Label()
        Me.lblError = New System.Windows.Forms.Label()
        Me._lblGeneral_0 = New System.Windows.Forms.Label()
        Me.TabPlate = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.fraCase1 = New System.Windows.Forms.GroupBox()
        Me.optCase1_2 = New System.Windows.Forms.RadioButton()
        Me.optCase1_1 = New System.Windows.Forms.RadioButton()
        Me.optCase1_0 = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.fraCase8 = New System.Windows.Forms.GroupBox()
        Me.optCase8_1 = New System.Windows.Forms.RadioButton()
        Me.optCase8_0 = New System.Windows.Forms.RadioButton()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.MainMenu1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.TabPlate.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.fraCase1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.fraCase8.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM, Me.mnuExit, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(567, 24)
        Me.MainMenu1.TabIndex = 20
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me._mnufile_3, Me.mnuFileExit, Me.ToolStripMenuItem1, Me.mnuRecentFiles})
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
        'mnuRecentFiles
        '
        Me.mnuRecentFiles.Name = "mnuRecentFiles"
        Me.mnuRecentFiles.Size = New System.Drawing.Size(143, 22)
        Me.mnuRecentFiles.Text = "Recent files..."
        '
        'mnuPrintM
        '
        Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
        Me.mnuPrintM.Name = "mnuPrintM"
        Me.mnuPrintM.Size = New System.Drawing.Size(95, 20)
        Me.mnuPrintM.Text = "Print output    "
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
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(43, 20)
        Me.mnuExit.Text = "&Exit  "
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
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.lblResults_0)
        Me.Frame3.Controls.Add(Me.lblResults_1)
        Me.Frame3.Controls.Add(Me.lblResults_2)
        Me.Frame3.Controls.Add(Me.lblResults_3)
        Me.Frame3.Controls.Add(Me.lblResults_4)
        Me.Frame3.Controls.Add(Me.lblResults_5)
        Me.Frame3.Controls.Add(Me.lblResults_6)
        Me.Frame3.Controls.Add(Me.lblResults_7)
        Me.Frame3.Controls.Add(Me.lblResults_8)
        Me.Frame3.Controls.Add(Me.lblResults_9)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(10, 253)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(540, 140)
        Me.Frame3.TabIndex = 19
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Results"
        '
        'lblResults_0
        '
        Me.lblResults_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResults_0.Location = New System.Drawing.Point(9, 44)
        Me.lblResults_0.Name = "lblResults_0"
        Me.lblResults_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_0.Size = New System.Drawing.Size(263, 16)
        Me.lblResults_0.TabIndex = 35
        '
        'lblResults_1
        '
        Me.lblResults_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResults_1.Location = New System.Drawing.Point(9, 62)
        Me.lblResults_1.Name = "lblResults_1"
        Me.lblResults_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_1.Size = New System.Drawing.Size(229, 16)
        Me.lblResults_1.TabIndex = 34
        '
        'lblResults_2
        '
        Me.lblResults_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResults_2.Location = New System.Drawing.Point(9, 80)
        Me.lblResults_2.Name = "lblResults_2"
        Me.lblResults_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_2.Size = New System.Drawing.Size(229, 16)
        Me.lblResults_2.TabIndex = 33
        '
        'lblResults_3
        '
        Me.lblResults_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResults_3.Location = New System.Drawing.Point(9, 98)
        Me.lblResults_3.Name = "lblResults_3"
        Me.lblResults_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_3.Size = New System.Drawing.Size(229, 16)
        Me.lblResults_3.TabIndex = 32
        '
        'lblResults_4
        '
        Me.lblResults_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResults_4.Location = New System.Drawing.Point(9, 116)
        Me.lblResults_4.Name = "lblResults_4"
        Me.lblResults_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_4.Size = New System.Drawing.Size(229, 16)
        Me.lblResults_4.TabIndex = 31
        '
        'lblResults_5
        '
        Me.lblResults_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResults_5.Location = New System.Drawing.Point(289, 43)
        Me.lblResults_5.Name = "lblResults_5"
        Me.lblResults_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_5.Size = New System.Drawing.Size(229, 16)
        Me.lblResults_5.TabIndex = 30
        '
        'lblResults_6
        '
        Me.lblResults_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResults_6.Location = New System.Drawing.Point(289, 61)
        Me.lblResults_6.Name = "lblResults_6"
        Me.lblResults_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_6.Size = New System.Drawing.Size(229, 16)
        Me.lblResults_6.TabIndex = 29
        '
        'lblResults_7
        '
        Me.lblResults_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResults_7.Location = New System.Drawing.Point(289, 79)
        Me.lblResults_7.Name = "lblResults_7"
        Me.lblResults_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_7.Size = New System.Drawing.Size(244, 18)
        Me.lblResults_7.TabIndex = 28
        '
        'lblResults_8
        '
        Me.lblResults_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResults_8.Location = New System.Drawing.Point(291, 100)
        Me.lblResults_8.Name = "lblResults_8"
        Me.lblResults_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_8.Size = New System.Drawing.Size(229, 16)
        Me.lblResults_8.TabIndex = 27
        '
        'lblResults_9
        '
        Me.lblResults_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResults_9.Location = New System.Drawing.Point(9, 25)
        Me.lblResults_9.Name = "lblResults_9"
        Me.lblResults_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_9.Size = New System.Drawing.Size(229, 16)
        Me.lblResults_9.TabIndex = 26
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txt_input_4)
        Me.Frame2.Controls.Add(Me.txt_input_3)
        Me.Frame2.Controls.Add(Me.txt_input_5)
        Me.Frame2.Controls.Add(Me.lblIn_3)
        Me.Frame2.Controls.Add(Me.lblIn_4)
        Me.Frame2.Controls.Add(Me.lblIn_5)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(10, 155)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(171, 94)
        Me.Frame2.TabIndex = 18
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Loading data"
        '
        'txt_input_4
        '
        Me.txt_input_4.AcceptsReturn = True
        Me.txt_input_4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_input_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_input_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_4.Location = New System.Drawing.Point(85, 43)
        Me.txt_input_4.MaxLength = 0
        Me.txt_input_4.Name = "txt_input_4"
        Me.txt_input_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_4.Size = New System.Drawing.Size(76, 20)
        Me.txt_input_4.TabIndex = 5
        Me.txt_input_4.Text = " "
        '
        'txt_input_3
        '
        Me.txt_input_3.AcceptsReturn = True
        Me.txt_input_3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_input_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_input_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_3.Location = New System.Drawing.Point(85, 20)
        Me.txt_input_3.MaxLength = 0
        Me.txt_input_3.Name = "txt_input_3"
        Me.txt_input_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_3.Size = New System.Drawing.Size(76, 20)
        Me.txt_input_3.TabIndex = 4
        Me.txt_input_3.Text = " "
        '
        'txt_input_5
        '
        Me.txt_input_5.AcceptsReturn = True
        Me.txt_input_5.BackColor = System.Drawing.SystemColors.Window
        Me.txt_input_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_input_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_5.Location = New System.Drawing.Point(85, 65)
        Me.txt_input_5.MaxLength = 0
        Me.txt_input_5.Name = "txt_input_5"
        Me.txt_input_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_5.Size = New System.Drawing.Size(76, 20)
        Me.txt_input_5.TabIndex = 6
        Me.txt_input_5.Text = " "
        '
        'lblIn_3
        '
        Me.lblIn_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblIn_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIn_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIn_3.Location = New System.Drawing.Point(7, 24)
        Me.lblIn_3.Name = "lblIn_3"
        Me.lblIn_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIn_3.Size = New System.Drawing.Size(78, 19)
        Me.lblIn_3.TabIndex = 25
        Me.lblIn_3.Text = "load (kN, kPa)"
        '
        'lblIn_4
        '
        Me.lblIn_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblIn_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIn_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIn_4.Location = New System.Drawing.Point(7, 47)
        Me.lblIn_4.Name = "lblIn_4"
        Me.lblIn_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIn_4.Size = New System.Drawing.Size(78, 15)
        Me.lblIn_4.TabIndex = 24
        Me.lblIn_4.Text = "L1, ro"
        '
        'lblIn_5
        '
        Me.lblIn_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblIn_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIn_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIn_5.Location = New System.Drawing.Point(7, 67)
        Me.lblIn_5.Name = "lblIn_5"
        Me.lblIn_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIn_5.Size = New System.Drawing.Size(78, 13)
        Me.lblIn_5.TabIndex = 23
        Me.lblIn_5.Text = "B1"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txt_input_0)
        Me.Frame1.Controls.Add(Me.txt_input_1)
        Me.Frame1.Controls.Add(Me.txt_input_2)
        Me.Frame1.Controls.Add(Me.lblIn_1)
        Me.Frame1.Controls.Add(Me.lblIn_0)
        Me.Frame1.Controls.Add(Me.lblIn_2)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(10, 55)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(171, 94)
        Me.Frame1.TabIndex = 17
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Plate data [ B <= L ]"
        '
        'txt_input_0
        '
        Me.txt_input_0.AcceptsReturn = True
        Me.txt_input_0.BackColor = System.Drawing.Color.White
        Me.txt_input_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_input_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_0.Location = New System.Drawing.Point(86, 25)
        Me.txt_input_0.MaxLength = 0
        Me.txt_input_0.Name = "txt_input_0"
        Me.txt_input_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_0.Size = New System.Drawing.Size(76, 20)
        Me.txt_input_0.TabIndex = 1
        Me.txt_input_0.Text = " "
        '
        'txt_input_1
        '
        Me.txt_input_1.AcceptsReturn = True
        Me.txt_input_1.BackColor = System.Drawing.Color.White
        Me.txt_input_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_input_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_1.Location = New System.Drawing.Point(86, 46)
        Me.txt_input_1.MaxLength = 0
        Me.txt_input_1.Name = "txt_input_1"
        Me.txt_input_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_1.Size = New System.Drawing.Size(76, 20)
        Me.txt_input_1.TabIndex = 2
        Me.txt_input_1.Text = " "
        '
        'txt_input_2
        '
        Me.txt_input_2.AcceptsReturn = True
        Me.txt_input_2.BackColor = System.Drawing.Color.White
        Me.txt_input_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_input_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_2.Location = New System.Drawing.Point(86, 67)
        Me.txt_input_2.MaxLength = 0
        Me.txt_input_2.Name = "txt_input_2"
        Me.txt_input_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_2.Size = New System.Drawing.Size(76, 20)
        Me.txt_input_2.TabIndex = 3
        Me.txt_input_2.Text = " "
        '
        'lblIn_1
        '
        Me.lblIn_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblIn_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIn_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIn_1.Location = New System.Drawing.Point(11, 48)
        Me.lblIn_1.Name = "lblIn_1"
        Me.lblIn_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIn_1.Size = New System.Drawing.Size(50, 16)
        Me.lblIn_1.TabIndex = 22
        Me.lblIn_1.Text = "B   (mm) "
        '
        'lblIn_0
        '
        Me.lblIn_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblIn_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIn_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIn_0.Location = New System.Drawing.Point(11, 27)
        Me.lblIn_0.Name = "lblIn_0"
        Me.lblIn_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIn_0.Size = New System.Drawing.Size(53, 16)
        Me.lblIn_0.TabIndex = 21
        Me.lblIn_0.Text = "L   (mm) "
        '
        'lblIn_2
        '
        Me.lblIn_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblIn_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIn_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIn_2.Location = New System.Drawing.Point(11, 69)
        Me.lblIn_2.Name = "lblIn_2"
        Me.lblIn_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIn_2.Size = New System.Drawing.Size(50, 16)
        Me.lblIn_2.TabIndex = 20
        Me.lblIn_2.Text = "t    (mm) "
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.SystemColors.Control
        Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.Color.White
        Me.lblError.Location = New System.Drawing.Point(192, 216)
        Me.lblError.Name = "lblError"
        Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblError.Size = New System.Drawing.Size(358, 19)
        Me.lblError.TabIndex = 7
        Me.lblError.Text = " "
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblGeneral_0
        '
        Me._lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_0.Location = New System.Drawing.Point(12, 27)
        Me._lblGeneral_0.Name = "_lblGeneral_0"
        Me._lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_0.Size = New System.Drawing.Size(397, 22)
        Me._lblGeneral_0.TabIndex = 0
        Me._lblGeneral_0.Text = "Plate formulae from Roark , 6th Ed    (table 26)"
        '
        'TabPlate
        '
        Me.TabPlate.Controls.Add(Me.TabPage1)
        Me.TabPlate.Controls.Add(Me.TabPage2)
        Me.TabPlate.Location = New System.Drawing.Point(190, 60)
        Me.TabPlate.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPlate.Name = "TabPlate"
        Me.TabPlate.SelectedIndex = 0
        Me.TabPlate.Size = New System.Drawing.Size(360, 135)
        Me.TabPlate.TabIndex = 21
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.fraCase1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(352, 109)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Rectangular. All edges simple support"
        '
        'fraCase1
        '
        Me.fraCase1.BackColor = System.Drawing.SystemColors.Control
        Me.fraCase1.Controls.Add(Me.optCase1_2)
        Me.fraCase1.Controls.Add(Me.optCase1_1)
        Me.fraCase1.Controls.Add(Me.optCase1_0)
        Me.fraCase1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCase1.Location = New System.Drawing.Point(5, 5)
        Me.fraCase1.Name = "fraCase1"
        Me.fraCase1.Padding = New System.Windows.Forms.Padding(0)
        Me.fraCase1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCase1.Size = New System.Drawing.Size(345, 100)
        Me.fraCase1.TabIndex = 11
        Me.fraCase1.TabStop = False
        Me.fraCase1.Text = " Loading pattern "
        '
        'optCase1_2
        '
        Me.optCase1_2.AutoSize = True
        Me.optCase1_2.Location = New System.Drawing.Point(12, 70)
        Me.optCase1_2.Name = "optCase1_2"
        Me.optCase1_2.Size = New System.Drawing.Size(306, 17)
        Me.optCase1_2.TabIndex = 16
        Me.optCase1_2.TabStop = True
        Me.optCase1_2.Text = "(1c)  Load W uniformly over central rectanglar area, L1 x B1"
        Me.optCase1_2.UseVisualStyleBackColor = True
        '
        'optCase1_1
        '
        Me.optCase1_1.AutoSize = True
        Me.optCase1_1.Location = New System.Drawing.Point(12, 45)
        Me.optCase1_1.Name = "optCase1_1"
        Me.optCase1_1.Size = New System.Drawing.Size(267, 17)
        Me.optCase1_1.TabIndex = 15
        Me.optCase1_1.TabStop = True
        Me.optCase1_1.Text = "(1b)  Load W uniformly over central circle, radius=ro"
        Me.optCase1_1.UseVisualStyleBackColor = True
        '
        'optCase1_0
        '
        Me.optCase1_0.AutoSize = True
        Me.optCase1_0.Location = New System.Drawing.Point(12, 20)
        Me.optCase1_0.Name = "optCase1_0"
        Me.optCase1_0.Size = New System.Drawing.Size(164, 17)
        Me.optCase1_0.TabIndex = 14
        Me.optCase1_0.TabStop = True
        Me.optCase1_0.Text = "(1a)  Uniform over entire plate"
        Me.optCase1_0.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.fraCase8)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(352, 109)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Rectangular. All edges fixed"
        '
        'fraCase8
        '
        Me.fraCase8.BackColor = System.Drawing.SystemColors.Control
        Me.fraCase8.Controls.Add(Me.optCase8_1)
        Me.fraCase8.Controls.Add(Me.optCase8_0)
        Me.fraCase8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCase8.Location = New System.Drawing.Point(5, 5)
        Me.fraCase8.Name = "fraCase8"
        Me.fraCase8.Padding = New System.Windows.Forms.Padding(0)
        Me.fraCase8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCase8.Size = New System.Drawing.Size(345, 100)
        Me.fraCase8.TabIndex = 15
        Me.fraCase8.TabStop = False
        Me.fraCase8.Text = " Loading pattern "
        '
        'optCase8_1
        '
        Me.optCase8_1.AutoSize = True
        Me.optCase8_1.Location = New System.Drawing.Point(12, 45)
        Me.optCase8_1.Name = "optCase8_1"
        Me.optCase8_1.Size = New System.Drawing.Size(267, 17)
        Me.optCase8_1.TabIndex = 18
        Me.optCase8_1.TabStop = True
        Me.optCase8_1.Text = "(8b)  Load W uniformly over central circle, radius=ro"
        Me.optCase8_1.UseVisualStyleBackColor = True
        '
        'optCase8_0
        '
        Me.optCase8_0.AutoSize = True
        Me.optCase8_0.Location = New System.Drawing.Point(12, 20)
        Me.optCase8_0.Name = "optCase8_0"
        Me.optCase8_0.Size = New System.Drawing.Size(164, 17)
        Me.optCase8_0.TabIndex = 17
        Me.optCase8_0.TabStop = True
        Me.optCase8_0.Text = "(8a)  Uniform over entire plate"
        Me.optCase8_0.UseVisualStyleBackColor = True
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
        'frm_plates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(567, 399)
        Me.Controls.Add(Me.TabPlate)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me._lblGeneral_0)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(31, 79)
        Me.Name = "frm_plates"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Plate formulae"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.TabPlate.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.fraCase1.ResumeLayout(False)
        Me.fraCase1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.fraCase8.ResumeLayout(False)
        Me.fraCase8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabPlate As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents fraCase8 As System.Windows.Forms.GroupBox
    Friend WithEvents optCase8_1 As System.Windows.Forms.RadioButton
	Friend WithEvents optCase8_0 As System.Windows.Forms.RadioButton
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecentFiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents fraCase1 As System.Windows.Forms.GroupBox
    Friend WithEvents optCase1_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optCase1_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optCase1_0 As System.Windows.Forms.RadioButton
#End Region
End Class
