<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmGridDisplay
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
		MdiParent = My.Forms.frmMDIParentGrid
		My.Forms.frmMDIParentGrid.Show()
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
	Public WithEvents optVectorDisplayOff As System.Windows.Forms.RadioButton
	Public WithEvents optVectorDisplayOn As System.Windows.Forms.RadioButton
	Public WithEvents lblLineBlack As System.Windows.Forms.Label
	Public WithEvents lblLineRed As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents fraResultants As System.Windows.Forms.GroupBox
	Public WithEvents lbl_output_0 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_0 As System.Windows.Forms.Label
	Public WithEvents lbl_output_1 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_1 As System.Windows.Forms.Label
	Public WithEvents lbl_output_2 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_2 As System.Windows.Forms.Label
	Public WithEvents lbl_output_3 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_3 As System.Windows.Forms.Label
	Public WithEvents lbl_output_4 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_4 As System.Windows.Forms.Label
	Public WithEvents lbl_output_5 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_5 As System.Windows.Forms.Label
	Public WithEvents lbl_output_6 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_6 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_9 As System.Windows.Forms.Label
	Public WithEvents lbl_output_7 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_10 As System.Windows.Forms.Label
	Public WithEvents lbl_output_8 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_11 As System.Windows.Forms.Label
	Public WithEvents lbl_output_9 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_12 As System.Windows.Forms.Label
	Public WithEvents lbl_output_10 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lbl_output_11 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_13 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents lbl_gen_14 As System.Windows.Forms.Label
	Public WithEvents lbl_output_12 As System.Windows.Forms.Label
	Public WithEvents frame_data As System.Windows.Forms.GroupBox
	Public WithEvents picWaveGrid As System.Windows.Forms.PictureBox
	Public CMDialog1Save As System.Windows.Forms.SaveFileDialog
	Public WithEvents lbl_wg_crest As System.Windows.Forms.Label
	Public WithEvents lbl_w_length As System.Windows.Forms.Label
	Public WithEvents lblCoords As System.Windows.Forms.Label
	Public WithEvents lbl_y As System.Windows.Forms.Label
	Public WithEvents lbl_gen_8 As System.Windows.Forms.Label
	Public WithEvents lbl_x As System.Windows.Forms.Label
	Public WithEvents lbl_gen_7 As System.Windows.Forms.Label
	Public WithEvents cmd_zoom_6 As System.Windows.Forms.Button
	Public WithEvents cmd_zoom_0 As System.Windows.Forms.Button
	Public WithEvents cmd_zoom_1 As System.Windows.Forms.Button
	Public WithEvents cmd_zoom_2 As System.Windows.Forms.Button
	Public WithEvents cmd_zoom_3 As System.Windows.Forms.Button
	Public WithEvents cmd_zoom_4 As System.Windows.Forms.Button
	Public WithEvents cmd_zoom_5 As System.Windows.Forms.Button
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents Timer2 As System.Windows.Forms.Timer
	Friend WithEvents Timer3 As System.Windows.Forms.Timer
	Friend WithEvents Timer4 As System.Windows.Forms.Timer
	Friend WithEvents Timer5 As System.Windows.Forms.Timer
	Friend WithEvents Timer0 As System.Windows.Forms.Timer
	Friend WithEvents panZoom As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGridDisplay))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraResultants = New System.Windows.Forms.GroupBox
        Me.optVectorDisplayOff = New System.Windows.Forms.RadioButton
        Me.optVectorDisplayOn = New System.Windows.Forms.RadioButton
        Me.lblLineBlack = New System.Windows.Forms.Label
        Me.lblLineRed = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.frame_data = New System.Windows.Forms.GroupBox
        Me.lbl_output_0 = New System.Windows.Forms.Label
        Me.lbl_gen_0 = New System.Windows.Forms.Label
        Me.lbl_output_1 = New System.Windows.Forms.Label
        Me.lbl_gen_1 = New System.Windows.Forms.Label
        Me.lbl_output_2 = New System.Windows.Forms.Label
        Me.lbl_gen_2 = New System.Windows.Forms.Label
        Me.lbl_output_3 = New System.Windows.Forms.Label
        Me.lbl_gen_3 = New System.Windows.Forms.Label
        Me.lbl_output_4 = New System.Windows.Forms.Label
        Me.lbl_gen_4 = New System.Windows.Forms.Label
        Me.lbl_output_5 = New System.Windows.Forms.Label
        Me.lbl_gen_5 = New System.Windows.Forms.Label
        Me.lbl_output_6 = New System.Windows.Forms.Label
        Me.lbl_gen_6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl_gen_9 = New System.Windows.Forms.Label
        Me.lbl_output_7 = New System.Windows.Forms.Label
        Me.lbl_gen_10 = New System.Windows.Forms.Label
        Me.lbl_output_8 = New System.Windows.Forms.Label
        Me.lbl_gen_11 = New System.Windows.Forms.Label
        Me.lbl_output_9 = New System.Windows.Forms.Label
        Me.lbl_gen_12 = New System.Windows.Forms.Label
        Me.lbl_output_10 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_output_11 = New System.Windows.Forms.Label
        Me.lbl_gen_13 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbl_gen_14 = New System.Windows.Forms.Label
        Me.lbl_output_12 = New System.Windows.Forms.Label
        Me.picWaveGrid = New System.Windows.Forms.PictureBox
        Me.CMDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.lbl_wg_crest = New System.Windows.Forms.Label
        Me.lbl_w_length = New System.Windows.Forms.Label
        Me.lblCoords = New System.Windows.Forms.Label
        Me.lbl_y = New System.Windows.Forms.Label
        Me.lbl_gen_8 = New System.Windows.Forms.Label
        Me.lbl_x = New System.Windows.Forms.Label
        Me.lbl_gen_7 = New System.Windows.Forms.Label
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
        Me.Timer0 = New System.Windows.Forms.Timer(Me.components)
        Me.panZoom = New System.Windows.Forms.Panel
        Me.fraResultants.SuspendLayout()
        Me.frame_data.SuspendLayout()
        CType(Me.picWaveGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panZoom.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraResultants
        '
        Me.fraResultants.BackColor = System.Drawing.SystemColors.Control
        Me.fraResultants.Controls.Add(Me.optVectorDisplayOff)
        Me.fraResultants.Controls.Add(Me.optVectorDisplayOn)
        Me.fraResultants.Controls.Add(Me.lblLineBlack)
        Me.fraResultants.Controls.Add(Me.lblLineRed)
        Me.fraResultants.Controls.Add(Me.Label8)
        Me.fraResultants.Controls.Add(Me.Label7)
        Me.fraResultants.Controls.Add(Me.Label5)
        Me.fraResultants.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraResultants.Location = New System.Drawing.Point(480, 332)
        Me.fraResultants.Name = "fraResultants"
        Me.fraResultants.Padding = New System.Windows.Forms.Padding(0)
        Me.fraResultants.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraResultants.Size = New System.Drawing.Size(177, 87)
        Me.fraResultants.TabIndex = 38
        Me.fraResultants.TabStop = False
        Me.fraResultants.Text = "Motion vector resultants"
        '
        'optVectorDisplayOff
        '
        Me.optVectorDisplayOff.BackColor = System.Drawing.SystemColors.Control
        Me.optVectorDisplayOff.Checked = True
        Me.optVectorDisplayOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.optVectorDisplayOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optVectorDisplayOff.Location = New System.Drawing.Point(132, 61)
        Me.optVectorDisplayOff.Name = "optVectorDisplayOff"
        Me.optVectorDisplayOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optVectorDisplayOff.Size = New System.Drawing.Size(40, 23)
        Me.optVectorDisplayOff.TabIndex = 43
        Me.optVectorDisplayOff.TabStop = True
        Me.optVectorDisplayOff.Text = "off"
        Me.optVectorDisplayOff.UseVisualStyleBackColor = False
        '
        'optVectorDisplayOn
        '
        Me.optVectorDisplayOn.BackColor = System.Drawing.SystemColors.Control
        Me.optVectorDisplayOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.optVectorDisplayOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optVectorDisplayOn.Location = New System.Drawing.Point(82, 62)
        Me.optVectorDisplayOn.Name = "optVectorDisplayOn"
        Me.optVectorDisplayOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optVectorDisplayOn.Size = New System.Drawing.Size(39, 22)
        Me.optVectorDisplayOn.TabIndex = 42
        Me.optVectorDisplayOn.Text = "on"
        Me.optVectorDisplayOn.UseVisualStyleBackColor = False
        '
        'lblLineBlack
        '
        Me.lblLineBlack.BackColor = System.Drawing.Color.Black
        Me.lblLineBlack.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLineBlack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLineBlack.Location = New System.Drawing.Point(95, 42)
        Me.lblLineBlack.Name = "lblLineBlack"
        Me.lblLineBlack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLineBlack.Size = New System.Drawing.Size(46, 4)
        Me.lblLineBlack.TabIndex = 45
        '
        'lblLineRed
        '
        Me.lblLineRed.BackColor = System.Drawing.Color.Red
        Me.lblLineRed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLineRed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLineRed.Location = New System.Drawing.Point(95, 24)
        Me.lblLineRed.Name = "lblLineRed"
        Me.lblLineRed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLineRed.Size = New System.Drawing.Size(46, 4)
        Me.lblLineRed.TabIndex = 44
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(6, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(74, 15)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "vector display"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(11, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(69, 27)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "acceleration"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(11, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(46, 16)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "velocity"
        '
        'frame_data
        '
        Me.frame_data.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.frame_data.Controls.Add(Me.lbl_output_0)
        Me.frame_data.Controls.Add(Me.lbl_gen_0)
        Me.frame_data.Controls.Add(Me.lbl_output_1)
        Me.frame_data.Controls.Add(Me.lbl_gen_1)
        Me.frame_data.Controls.Add(Me.lbl_output_2)
        Me.frame_data.Controls.Add(Me.lbl_gen_2)
        Me.frame_data.Controls.Add(Me.lbl_output_3)
        Me.frame_data.Controls.Add(Me.lbl_gen_3)
        Me.frame_data.Controls.Add(Me.lbl_output_4)
        Me.frame_data.Controls.Add(Me.lbl_gen_4)
        Me.frame_data.Controls.Add(Me.lbl_output_5)
        Me.frame_data.Controls.Add(Me.lbl_gen_5)
        Me.frame_data.Controls.Add(Me.lbl_output_6)
        Me.frame_data.Controls.Add(Me.lbl_gen_6)
        Me.frame_data.Controls.Add(Me.Label2)
        Me.frame_data.Controls.Add(Me.lbl_gen_9)
        Me.frame_data.Controls.Add(Me.lbl_output_7)
        Me.frame_data.Controls.Add(Me.lbl_gen_10)
        Me.frame_data.Controls.Add(Me.lbl_output_8)
        Me.frame_data.Controls.Add(Me.lbl_gen_11)
        Me.frame_data.Controls.Add(Me.lbl_output_9)
        Me.frame_data.Controls.Add(Me.lbl_gen_12)
        Me.frame_data.Controls.Add(Me.lbl_output_10)
        Me.frame_data.Controls.Add(Me.Label3)
        Me.frame_data.Controls.Add(Me.lbl_output_11)
        Me.frame_data.Controls.Add(Me.lbl_gen_13)
        Me.frame_data.Controls.Add(Me.Label6)
        Me.frame_data.Controls.Add(Me.lbl_gen_14)
        Me.frame_data.Controls.Add(Me.lbl_output_12)
        Me.frame_data.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_data.Location = New System.Drawing.Point(480, 6)
        Me.frame_data.Name = "frame_data"
        Me.frame_data.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_data.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_data.Size = New System.Drawing.Size(177, 284)
        Me.frame_data.TabIndex = 8
        Me.frame_data.TabStop = False
        Me.frame_data.Text = "Results"
        '
        'lbl_output_0
        '
        Me.lbl_output_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_0.Location = New System.Drawing.Point(88, 35)
        Me.lbl_output_0.Name = "lbl_output_0"
        Me.lbl_output_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_0.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_0.TabIndex = 37
        Me.lbl_output_0.Text = " "
        '
        'lbl_gen_0
        '
        Me.lbl_gen_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_0.Location = New System.Drawing.Point(23, 35)
        Me.lbl_gen_0.Name = "lbl_gen_0"
        Me.lbl_gen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_0.Size = New System.Drawing.Size(56, 14)
        Me.lbl_gen_0.TabIndex = 36
        Me.lbl_gen_0.Text = "u coord"
        '
        'lbl_output_1
        '
        Me.lbl_output_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_1.Location = New System.Drawing.Point(88, 51)
        Me.lbl_output_1.Name = "lbl_output_1"
        Me.lbl_output_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_1.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_1.TabIndex = 35
        Me.lbl_output_1.Text = " "
        '
        'lbl_gen_1
        '
        Me.lbl_gen_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_1.Location = New System.Drawing.Point(23, 51)
        Me.lbl_gen_1.Name = "lbl_gen_1"
        Me.lbl_gen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_1.Size = New System.Drawing.Size(56, 14)
        Me.lbl_gen_1.TabIndex = 34
        Me.lbl_gen_1.Text = "v coord"
        '
        'lbl_output_2
        '
        Me.lbl_output_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_2.Location = New System.Drawing.Point(88, 67)
        Me.lbl_output_2.Name = "lbl_output_2"
        Me.lbl_output_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_2.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_2.TabIndex = 33
        Me.lbl_output_2.Text = " "
        '
        'lbl_gen_2
        '
        Me.lbl_gen_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_2.Location = New System.Drawing.Point(23, 67)
        Me.lbl_gen_2.Name = "lbl_gen_2"
        Me.lbl_gen_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_2.Size = New System.Drawing.Size(56, 14)
        Me.lbl_gen_2.TabIndex = 32
        Me.lbl_gen_2.Text = "u vel"
        '
        'lbl_output_3
        '
        Me.lbl_output_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_3.Location = New System.Drawing.Point(88, 83)
        Me.lbl_output_3.Name = "lbl_output_3"
        Me.lbl_output_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_3.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_3.TabIndex = 31
        Me.lbl_output_3.Text = " "
        '
        'lbl_gen_3
        '
        Me.lbl_gen_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_3.Location = New System.Drawing.Point(23, 83)
        Me.lbl_gen_3.Name = "lbl_gen_3"
        Me.lbl_gen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_3.Size = New System.Drawing.Size(56, 14)
        Me.lbl_gen_3.TabIndex = 30
        Me.lbl_gen_3.Text = "v vel"
        '
        'lbl_output_4
        '
        Me.lbl_output_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_4.Location = New System.Drawing.Point(88, 98)
        Me.lbl_output_4.Name = "lbl_output_4"
        Me.lbl_output_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_4.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_4.TabIndex = 29
        Me.lbl_output_4.Text = " "
        '
        'lbl_gen_4
        '
        Me.lbl_gen_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_4.Location = New System.Drawing.Point(23, 98)
        Me.lbl_gen_4.Name = "lbl_gen_4"
        Me.lbl_gen_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_4.Size = New System.Drawing.Size(56, 14)
        Me.lbl_gen_4.TabIndex = 28
        Me.lbl_gen_4.Text = "u accel"
        '
        'lbl_output_5
        '
        Me.lbl_output_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_5.Location = New System.Drawing.Point(88, 118)
        Me.lbl_output_5.Name = "lbl_output_5"
        Me.lbl_output_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_5.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_5.TabIndex = 27
        Me.lbl_output_5.Text = " "
        '
        'lbl_gen_5
        '
        Me.lbl_gen_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_5.Location = New System.Drawing.Point(23, 118)
        Me.lbl_gen_5.Name = "lbl_gen_5"
        Me.lbl_gen_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_5.Size = New System.Drawing.Size(56, 14)
        Me.lbl_gen_5.TabIndex = 26
        Me.lbl_gen_5.Text = "v accel"
        '
        'lbl_output_6
        '
        Me.lbl_output_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_6.Location = New System.Drawing.Point(88, 156)
        Me.lbl_output_6.Name = "lbl_output_6"
        Me.lbl_output_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_6.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_6.TabIndex = 25
        Me.lbl_output_6.Text = " "
        '
        'lbl_gen_6
        '
        Me.lbl_gen_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_6.Location = New System.Drawing.Point(23, 155)
        Me.lbl_gen_6.Name = "lbl_gen_6"
        Me.lbl_gen_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_6.Size = New System.Drawing.Size(56, 14)
        Me.lbl_gen_6.TabIndex = 24
        Me.lbl_gen_6.Text = "v coord"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(4, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(69, 15)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "At surface"
        '
        'lbl_gen_9
        '
        Me.lbl_gen_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_9.Location = New System.Drawing.Point(23, 171)
        Me.lbl_gen_9.Name = "lbl_gen_9"
        Me.lbl_gen_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_9.Size = New System.Drawing.Size(56, 14)
        Me.lbl_gen_9.TabIndex = 22
        Me.lbl_gen_9.Text = "u vel"
        '
        'lbl_output_7
        '
        Me.lbl_output_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_7.Location = New System.Drawing.Point(88, 172)
        Me.lbl_output_7.Name = "lbl_output_7"
        Me.lbl_output_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_7.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_7.TabIndex = 21
        Me.lbl_output_7.Text = " "
        '
        'lbl_gen_10
        '
        Me.lbl_gen_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_10.Location = New System.Drawing.Point(23, 187)
        Me.lbl_gen_10.Name = "lbl_gen_10"
        Me.lbl_gen_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_10.Size = New System.Drawing.Size(56, 14)
        Me.lbl_gen_10.TabIndex = 20
        Me.lbl_gen_10.Text = "v vel"
        '
        'lbl_output_8
        '
        Me.lbl_output_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_8.Location = New System.Drawing.Point(88, 188)
        Me.lbl_output_8.Name = "lbl_output_8"
        Me.lbl_output_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_8.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_8.TabIndex = 19
        Me.lbl_output_8.Text = " "
        '
        'lbl_gen_11
        '
        Me.lbl_gen_11.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_11.Location = New System.Drawing.Point(23, 203)
        Me.lbl_gen_11.Name = "lbl_gen_11"
        Me.lbl_gen_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_11.Size = New System.Drawing.Size(56, 14)
        Me.lbl_gen_11.TabIndex = 18
        Me.lbl_gen_11.Text = "u accel"
        '
        'lbl_output_9
        '
        Me.lbl_output_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_9.Location = New System.Drawing.Point(88, 204)
        Me.lbl_output_9.Name = "lbl_output_9"
        Me.lbl_output_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_9.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_9.TabIndex = 17
        Me.lbl_output_9.Text = " "
        '
        'lbl_gen_12
        '
        Me.lbl_gen_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_12.Location = New System.Drawing.Point(23, 220)
        Me.lbl_gen_12.Name = "lbl_gen_12"
        Me.lbl_gen_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_12.Size = New System.Drawing.Size(56, 14)
        Me.lbl_gen_12.TabIndex = 16
        Me.lbl_gen_12.Text = "v accel"
        '
        'lbl_output_10
        '
        Me.lbl_output_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_10.Location = New System.Drawing.Point(88, 221)
        Me.lbl_output_10.Name = "lbl_output_10"
        Me.lbl_output_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_10.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_10.TabIndex = 15
        Me.lbl_output_10.Text = " "
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(4, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(56, 14)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "At node"
        '
        'lbl_output_11
        '
        Me.lbl_output_11.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_11.Location = New System.Drawing.Point(88, 237)
        Me.lbl_output_11.Name = "lbl_output_11"
        Me.lbl_output_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_11.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_11.TabIndex = 13
        Me.lbl_output_11.Text = " "
        '
        'lbl_gen_13
        '
        Me.lbl_gen_13.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_13.Location = New System.Drawing.Point(23, 236)
        Me.lbl_gen_13.Name = "lbl_gen_13"
        Me.lbl_gen_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_13.Size = New System.Drawing.Size(56, 14)
        Me.lbl_gen_13.TabIndex = 12
        Me.lbl_gen_13.Text = "slope"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(71, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(98, 14)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "(Click on any node)"
        '
        'lbl_gen_14
        '
        Me.lbl_gen_14.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_14.Location = New System.Drawing.Point(6, 252)
        Me.lbl_gen_14.Name = "lbl_gen_14"
        Me.lbl_gen_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_14.Size = New System.Drawing.Size(79, 28)
        Me.lbl_gen_14.TabIndex = 10
        Me.lbl_gen_14.Text = "velocity normal to suface"
        '
        'lbl_output_12
        '
        Me.lbl_output_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_output_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_output_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_output_12.Location = New System.Drawing.Point(89, 259)
        Me.lbl_output_12.Name = "lbl_output_12"
        Me.lbl_output_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_output_12.Size = New System.Drawing.Size(67, 14)
        Me.lbl_output_12.TabIndex = 9
        Me.lbl_output_12.Text = " "
        '
        'picWaveGrid
        '
        Me.picWaveGrid.BackColor = System.Drawing.SystemColors.Window
        Me.picWaveGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picWaveGrid.Cursor = System.Windows.Forms.Cursors.Cross
        Me.picWaveGrid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picWaveGrid.Location = New System.Drawing.Point(6, 6)
        Me.picWaveGrid.Name = "picWaveGrid"
        Me.picWaveGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picWaveGrid.Size = New System.Drawing.Size(468, 467)
        Me.picWaveGrid.TabIndex = 0
        Me.picWaveGrid.TabStop = False
        '
        'CMDialog1Save
        '
        Me.CMDialog1Save.FileName = "*.*"
        Me.CMDialog1Save.Title = "Save Output Data"
        '
        'lbl_wg_crest
        '
        Me.lbl_wg_crest.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_wg_crest.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_wg_crest.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_wg_crest.Location = New System.Drawing.Point(480, 311)
        Me.lbl_wg_crest.Name = "lbl_wg_crest"
        Me.lbl_wg_crest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_wg_crest.Size = New System.Drawing.Size(177, 14)
        Me.lbl_wg_crest.TabIndex = 7
        Me.lbl_wg_crest.Text = "Crest elev"
        '
        'lbl_w_length
        '
        Me.lbl_w_length.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_w_length.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_w_length.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_w_length.Location = New System.Drawing.Point(480, 293)
        Me.lbl_w_length.Name = "lbl_w_length"
        Me.lbl_w_length.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_w_length.Size = New System.Drawing.Size(177, 14)
        Me.lbl_w_length.TabIndex = 6
        Me.lbl_w_length.Text = "Wave length (m) ="
        '
        'lblCoords
        '
        Me.lblCoords.BackColor = System.Drawing.SystemColors.Control
        Me.lblCoords.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCoords.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCoords.Location = New System.Drawing.Point(70, 480)
        Me.lblCoords.Name = "lblCoords"
        Me.lblCoords.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCoords.Size = New System.Drawing.Size(52, 13)
        Me.lblCoords.TabIndex = 5
        Me.lblCoords.Text = "Cursor :"
        '
        'lbl_y
        '
        Me.lbl_y.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_y.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_y.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_y.Location = New System.Drawing.Point(324, 480)
        Me.lbl_y.Name = "lbl_y"
        Me.lbl_y.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_y.Size = New System.Drawing.Size(66, 14)
        Me.lbl_y.TabIndex = 4
        Me.lbl_y.Text = " "
        '
        'lbl_gen_8
        '
        Me.lbl_gen_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_8.Location = New System.Drawing.Point(266, 480)
        Me.lbl_gen_8.Name = "lbl_gen_8"
        Me.lbl_gen_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_8.Size = New System.Drawing.Size(55, 14)
        Me.lbl_gen_8.TabIndex = 3
        Me.lbl_gen_8.Text = "v coord."
        '
        'lbl_x
        '
        Me.lbl_x.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_x.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_x.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_x.Location = New System.Drawing.Point(183, 480)
        Me.lbl_x.Name = "lbl_x"
        Me.lbl_x.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_x.Size = New System.Drawing.Size(66, 14)
        Me.lbl_x.TabIndex = 2
        Me.lbl_x.Text = " "
        '
        'lbl_gen_7
        '
        Me.lbl_gen_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_7.Location = New System.Drawing.Point(125, 480)
        Me.lbl_gen_7.Name = "lbl_gen_7"
        Me.lbl_gen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_7.Size = New System.Drawing.Size(55, 14)
        Me.lbl_gen_7.TabIndex = 1
        Me.lbl_gen_7.Text = "u coord."
        '
        'cmd_zoom_6
        '
        Me.cmd_zoom_6.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_6.Location = New System.Drawing.Point(121, 11)
        Me.cmd_zoom_6.Name = "cmd_zoom_6"
        Me.cmd_zoom_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_6.Size = New System.Drawing.Size(40, 23)
        Me.cmd_zoom_6.TabIndex = 45
        Me.cmd_zoom_6.Text = "reset"
        Me.cmd_zoom_6.UseVisualStyleBackColor = False
        '
        'cmd_zoom_0
        '
        Me.cmd_zoom_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_0.Image = CType(resources.GetObject("cmd_zoom_0.Image"), System.Drawing.Image)
        Me.cmd_zoom_0.Location = New System.Drawing.Point(7, 5)
        Me.cmd_zoom_0.Name = "cmd_zoom_0"
        Me.cmd_zoom_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_0.Size = New System.Drawing.Size(25, 20)
        Me.cmd_zoom_0.TabIndex = 44
        Me.cmd_zoom_0.UseVisualStyleBackColor = False
        '
        'cmd_zoom_1
        '
        Me.cmd_zoom_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_1.Image = CType(resources.GetObject("cmd_zoom_1.Image"), System.Drawing.Image)
        Me.cmd_zoom_1.Location = New System.Drawing.Point(7, 24)
        Me.cmd_zoom_1.Name = "cmd_zoom_1"
        Me.cmd_zoom_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_1.Size = New System.Drawing.Size(25, 20)
        Me.cmd_zoom_1.TabIndex = 43
        Me.cmd_zoom_1.UseVisualStyleBackColor = False
        '
        'cmd_zoom_2
        '
        Me.cmd_zoom_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_2.Image = CType(resources.GetObject("cmd_zoom_2.Image"), System.Drawing.Image)
        Me.cmd_zoom_2.Location = New System.Drawing.Point(39, 11)
        Me.cmd_zoom_2.Name = "cmd_zoom_2"
        Me.cmd_zoom_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_2.Size = New System.Drawing.Size(26, 26)
        Me.cmd_zoom_2.TabIndex = 42
        Me.cmd_zoom_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_zoom_2.UseVisualStyleBackColor = False
        '
        'cmd_zoom_3
        '
        Me.cmd_zoom_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_3.Image = CType(resources.GetObject("cmd_zoom_3.Image"), System.Drawing.Image)
        Me.cmd_zoom_3.Location = New System.Drawing.Point(89, 11)
        Me.cmd_zoom_3.Name = "cmd_zoom_3"
        Me.cmd_zoom_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_3.Size = New System.Drawing.Size(26, 26)
        Me.cmd_zoom_3.TabIndex = 41
        Me.cmd_zoom_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_zoom_3.UseVisualStyleBackColor = False
        '
        'cmd_zoom_4
        '
        Me.cmd_zoom_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_4.Image = CType(resources.GetObject("cmd_zoom_4.Image"), System.Drawing.Image)
        Me.cmd_zoom_4.Location = New System.Drawing.Point(64, 1)
        Me.cmd_zoom_4.Name = "cmd_zoom_4"
        Me.cmd_zoom_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_4.Size = New System.Drawing.Size(25, 23)
        Me.cmd_zoom_4.TabIndex = 40
        Me.cmd_zoom_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_zoom_4.UseVisualStyleBackColor = False
        '
        'cmd_zoom_5
        '
        Me.cmd_zoom_5.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_5.Image = CType(resources.GetObject("cmd_zoom_5.Image"), System.Drawing.Image)
        Me.cmd_zoom_5.Location = New System.Drawing.Point(64, 24)
        Me.cmd_zoom_5.Name = "cmd_zoom_5"
        Me.cmd_zoom_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_5.Size = New System.Drawing.Size(25, 24)
        Me.cmd_zoom_5.TabIndex = 39
        Me.cmd_zoom_5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_zoom_5.UseVisualStyleBackColor = False
        '
        'panZoom
        '
        Me.panZoom.Controls.Add(Me.cmd_zoom_4)
        Me.panZoom.Controls.Add(Me.cmd_zoom_5)
        Me.panZoom.Controls.Add(Me.cmd_zoom_6)
        Me.panZoom.Controls.Add(Me.cmd_zoom_2)
        Me.panZoom.Controls.Add(Me.cmd_zoom_1)
        Me.panZoom.Controls.Add(Me.cmd_zoom_0)
        Me.panZoom.Controls.Add(Me.cmd_zoom_3)
        Me.panZoom.Location = New System.Drawing.Point(484, 422)
        Me.panZoom.Name = "panZoom"
        Me.panZoom.Size = New System.Drawing.Size(172, 51)
        Me.panZoom.TabIndex = 47
        '
        'frmGridDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(682, 508)
        Me.ControlBox = False
        Me.Controls.Add(Me.panZoom)
        Me.Controls.Add(Me.fraResultants)
        Me.Controls.Add(Me.frame_data)
        Me.Controls.Add(Me.picWaveGrid)
        Me.Controls.Add(Me.lbl_wg_crest)
        Me.Controls.Add(Me.lbl_w_length)
        Me.Controls.Add(Me.lblCoords)
        Me.Controls.Add(Me.lbl_y)
        Me.Controls.Add(Me.lbl_gen_8)
        Me.Controls.Add(Me.lbl_x)
        Me.Controls.Add(Me.lbl_gen_7)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(150, 80)
        Me.Name = "frmGridDisplay"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Results plot"
        Me.fraResultants.ResumeLayout(False)
        Me.frame_data.ResumeLayout(False)
        CType(Me.picWaveGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panZoom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
