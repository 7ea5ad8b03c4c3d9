<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHydroData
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
	Public WithEvents txtGammafG1 As System.Windows.Forms.TextBox
	Public WithEvents optEndForce_1 As System.Windows.Forms.RadioButton
	Public WithEvents optEndForce_0 As System.Windows.Forms.RadioButton
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents txtPeriod As System.Windows.Forms.TextBox
	Public WithEvents cmdCalcLength As System.Windows.Forms.Button
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblTheory As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdApplyData As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents txtRingInput_4 As System.Windows.Forms.TextBox
	Public WithEvents optRingType_1 As System.Windows.Forms.RadioButton
	Public WithEvents optRingType_0 As System.Windows.Forms.RadioButton
	Public WithEvents txtRingInput_0 As System.Windows.Forms.TextBox
	Public WithEvents txtRingInput_1 As System.Windows.Forms.TextBox
	Public WithEvents txtRingInput_2 As System.Windows.Forms.TextBox
	Public WithEvents txtRingInput_3 As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_6 As System.Windows.Forms.Label
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_18 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_19 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_20 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_7 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents txtInput_0 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_1 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_2 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_3 As System.Windows.Forms.TextBox
	Public WithEvents lblError As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Image3 As System.Windows.Forms.PictureBox
	Public WithEvents _lblGeneral_0 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_1 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_2 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_4 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_5 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_3 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHydroData))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdCalcLength = New System.Windows.Forms.Button
		Me.txtGammafG1 = New System.Windows.Forms.TextBox
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.optEndForce_1 = New System.Windows.Forms.RadioButton
		Me.optEndForce_0 = New System.Windows.Forms.RadioButton
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.txtPeriod = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblTheory = New System.Windows.Forms.Label
		Me.cmdApplyData = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.txtRingInput_4 = New System.Windows.Forms.TextBox
		Me.optRingType_1 = New System.Windows.Forms.RadioButton
		Me.optRingType_0 = New System.Windows.Forms.RadioButton
		Me.txtRingInput_0 = New System.Windows.Forms.TextBox
		Me.txtRingInput_1 = New System.Windows.Forms.TextBox
		Me.txtRingInput_2 = New System.Windows.Forms.TextBox
		Me.txtRingInput_3 = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.lblGeneral_6 = New System.Windows.Forms.Label
		Me.Image2 = New System.Windows.Forms.PictureBox
		Me.Image1 = New System.Windows.Forms.PictureBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblGeneral_18 = New System.Windows.Forms.Label
		Me.lblGeneral_19 = New System.Windows.Forms.Label
		Me.lblGeneral_20 = New System.Windows.Forms.Label
		Me.lblGeneral_7 = New System.Windows.Forms.Label
		Me.txtInput_0 = New System.Windows.Forms.TextBox
		Me.txtInput_1 = New System.Windows.Forms.TextBox
		Me.txtInput_2 = New System.Windows.Forms.TextBox
		Me.txtInput_3 = New System.Windows.Forms.TextBox
		Me.lblError = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Image3 = New System.Windows.Forms.PictureBox
		Me._lblGeneral_0 = New System.Windows.Forms.Label
		Me.lblGeneral_1 = New System.Windows.Forms.Label
		Me.lblGeneral_2 = New System.Windows.Forms.Label
		Me.lblGeneral_4 = New System.Windows.Forms.Label
		Me.lblGeneral_5 = New System.Windows.Forms.Label
		Me._lblGeneral_3 = New System.Windows.Forms.Label
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame3.SuspendLayout()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdCalcLength
		'
		Me.cmdCalcLength.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCalcLength.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCalcLength.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCalcLength.Location = New System.Drawing.Point(45, 72)
		Me.cmdCalcLength.Name = "cmdCalcLength"
		Me.cmdCalcLength.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCalcLength.Size = New System.Drawing.Size(91, 22)
		Me.cmdCalcLength.TabIndex = 28
		Me.cmdCalcLength.Text = "Calculate"
		Me.ToolTip1.SetToolTip(Me.cmdCalcLength, "Calculate wave length")
		Me.cmdCalcLength.UseVisualStyleBackColor = True
		'
		'txtGammafG1
		'
		Me.txtGammafG1.AcceptsReturn = True
		Me.txtGammafG1.BackColor = System.Drawing.SystemColors.Window
		Me.txtGammafG1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGammafG1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGammafG1.Location = New System.Drawing.Point(392, 36)
		Me.txtGammafG1.MaxLength = 0
		Me.txtGammafG1.Name = "txtGammafG1"
		Me.txtGammafG1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtGammafG1.Size = New System.Drawing.Size(52, 20)
		Me.txtGammafG1.TabIndex = 37
		Me.txtGammafG1.Text = "1.3"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.optEndForce_1)
		Me.Frame2.Controls.Add(Me.optEndForce_0)
		Me.Frame2.Controls.Add(Me.Label6)
		Me.Frame2.Controls.Add(Me.Label5)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(273, 195)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(178, 106)
		Me.Frame2.TabIndex = 32
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Closed end force (0.5fh) "
		'
		'optEndForce_1
		'
		Me.optEndForce_1.BackColor = System.Drawing.SystemColors.Control
		Me.optEndForce_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optEndForce_1.Checked = True
		Me.optEndForce_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optEndForce_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optEndForce_1.Location = New System.Drawing.Point(111, 81)
		Me.optEndForce_1.Name = "optEndForce_1"
		Me.optEndForce_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optEndForce_1.Size = New System.Drawing.Size(40, 16)
		Me.optEndForce_1.TabIndex = 36
		Me.optEndForce_1.TabStop = True
		Me.optEndForce_1.Text = "No"
		Me.optEndForce_1.UseVisualStyleBackColor = False
		'
		'optEndForce_0
		'
		Me.optEndForce_0.BackColor = System.Drawing.SystemColors.Control
		Me.optEndForce_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optEndForce_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optEndForce_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optEndForce_0.Location = New System.Drawing.Point(12, 81)
		Me.optEndForce_0.Name = "optEndForce_0"
		Me.optEndForce_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optEndForce_0.Size = New System.Drawing.Size(49, 16)
		Me.optEndForce_0.TabIndex = 35
		Me.optEndForce_0.TabStop = True
		Me.optEndForce_0.Text = "Yes"
		Me.optEndForce_0.UseVisualStyleBackColor = False
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(9, 36)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(154, 40)
		Me.Label6.TabIndex = 34
		Me.Label6.Text = "Does the Design Axial Load include the hydrostatic closed end force?"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(9, 18)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(154, 16)
		Me.Label5.TabIndex = 33
		Me.Label5.Text = "( See 13.4.1 a) to d) )"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.txtPeriod)
		Me.Frame1.Controls.Add(Me.cmdCalcLength)
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.Controls.Add(Me.lblTheory)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(273, 87)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(178, 103)
		Me.Frame1.TabIndex = 27
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Wave length calc. (optional)"
		'
		'txtPeriod
		'
		Me.txtPeriod.AcceptsReturn = True
		Me.txtPeriod.BackColor = System.Drawing.SystemColors.Window
		Me.txtPeriod.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPeriod.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPeriod.Location = New System.Drawing.Point(72, 24)
		Me.txtPeriod.MaxLength = 0
		Me.txtPeriod.Name = "txtPeriod"
		Me.txtPeriod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPeriod.Size = New System.Drawing.Size(46, 20)
		Me.txtPeriod.TabIndex = 31
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(17, 27)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(53, 19)
		Me.Label4.TabIndex = 30
		Me.Label4.Text = "Period (s)"
		'
		'lblTheory
		'
		Me.lblTheory.BackColor = System.Drawing.SystemColors.Control
		Me.lblTheory.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTheory.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTheory.Location = New System.Drawing.Point(12, 48)
		Me.lblTheory.Name = "lblTheory"
		Me.lblTheory.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTheory.Size = New System.Drawing.Size(151, 19)
		Me.lblTheory.TabIndex = 29
		'
		'cmdApplyData
		'
		Me.cmdApplyData.BackColor = System.Drawing.SystemColors.Control
		Me.cmdApplyData.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdApplyData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdApplyData.Location = New System.Drawing.Point(366, 339)
		Me.cmdApplyData.Name = "cmdApplyData"
		Me.cmdApplyData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdApplyData.Size = New System.Drawing.Size(82, 22)
		Me.cmdApplyData.TabIndex = 24
		Me.cmdApplyData.Text = "Apply data"
		Me.cmdApplyData.UseVisualStyleBackColor = True
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(276, 339)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(82, 22)
		Me.cmdCancel.TabIndex = 23
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.txtRingInput_4)
		Me.Frame3.Controls.Add(Me.optRingType_1)
		Me.Frame3.Controls.Add(Me.optRingType_0)
		Me.Frame3.Controls.Add(Me.txtRingInput_0)
		Me.Frame3.Controls.Add(Me.txtRingInput_1)
		Me.Frame3.Controls.Add(Me.txtRingInput_2)
		Me.Frame3.Controls.Add(Me.txtRingInput_3)
		Me.Frame3.Controls.Add(Me.Label3)
		Me.Frame3.Controls.Add(Me.lblGeneral_6)
		Me.Frame3.Controls.Add(Me.Image2)
		Me.Frame3.Controls.Add(Me.Image1)
		Me.Frame3.Controls.Add(Me.Label1)
		Me.Frame3.Controls.Add(Me.lblGeneral_18)
		Me.Frame3.Controls.Add(Me.lblGeneral_19)
		Me.Frame3.Controls.Add(Me.lblGeneral_20)
		Me.Frame3.Controls.Add(Me.lblGeneral_7)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(6, 87)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(238, 274)
		Me.Frame3.TabIndex = 17
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Ring data (if rings are used)"
		'
		'txtRingInput_4
		'
		Me.txtRingInput_4.AcceptsReturn = True
		Me.txtRingInput_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtRingInput_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRingInput_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRingInput_4.Location = New System.Drawing.Point(135, 90)
		Me.txtRingInput_4.MaxLength = 0
		Me.txtRingInput_4.Name = "txtRingInput_4"
		Me.txtRingInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRingInput_4.Size = New System.Drawing.Size(57, 20)
		Me.txtRingInput_4.TabIndex = 6
		Me.txtRingInput_4.Text = " "
		'
		'optRingType_1
		'
		Me.optRingType_1.BackColor = System.Drawing.SystemColors.Control
		Me.optRingType_1.Checked = True
		Me.optRingType_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optRingType_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optRingType_1.Location = New System.Drawing.Point(135, 69)
		Me.optRingType_1.Name = "optRingType_1"
		Me.optRingType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optRingType_1.Size = New System.Drawing.Size(61, 16)
		Me.optRingType_1.TabIndex = 4
		Me.optRingType_1.TabStop = True
		Me.optRingType_1.Text = "Internal"
		Me.optRingType_1.UseVisualStyleBackColor = False
		'
		'optRingType_0
		'
		Me.optRingType_0.BackColor = System.Drawing.SystemColors.Control
		Me.optRingType_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optRingType_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optRingType_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optRingType_0.Location = New System.Drawing.Point(45, 69)
		Me.optRingType_0.Name = "optRingType_0"
		Me.optRingType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optRingType_0.Size = New System.Drawing.Size(64, 16)
		Me.optRingType_0.TabIndex = 5
		Me.optRingType_0.TabStop = True
		Me.optRingType_0.Text = "External"
		Me.optRingType_0.UseVisualStyleBackColor = False
		'
		'txtRingInput_0
		'
		Me.txtRingInput_0.AcceptsReturn = True
		Me.txtRingInput_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtRingInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRingInput_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRingInput_0.Location = New System.Drawing.Point(136, 116)
		Me.txtRingInput_0.MaxLength = 0
		Me.txtRingInput_0.Name = "txtRingInput_0"
		Me.txtRingInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRingInput_0.Size = New System.Drawing.Size(57, 20)
		Me.txtRingInput_0.TabIndex = 7
		Me.txtRingInput_0.Text = " "
		'
		'txtRingInput_1
		'
		Me.txtRingInput_1.AcceptsReturn = True
		Me.txtRingInput_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtRingInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRingInput_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRingInput_1.Location = New System.Drawing.Point(136, 137)
		Me.txtRingInput_1.MaxLength = 0
		Me.txtRingInput_1.Name = "txtRingInput_1"
		Me.txtRingInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRingInput_1.Size = New System.Drawing.Size(57, 20)
		Me.txtRingInput_1.TabIndex = 8
		Me.txtRingInput_1.Text = " "
		'
		'txtRingInput_2
		'
		Me.txtRingInput_2.AcceptsReturn = True
		Me.txtRingInput_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtRingInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRingInput_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRingInput_2.Location = New System.Drawing.Point(136, 158)
		Me.txtRingInput_2.MaxLength = 0
		Me.txtRingInput_2.Name = "txtRingInput_2"
		Me.txtRingInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRingInput_2.Size = New System.Drawing.Size(57, 20)
		Me.txtRingInput_2.TabIndex = 9
		Me.txtRingInput_2.Text = " "
		'
		'txtRingInput_3
		'
		Me.txtRingInput_3.AcceptsReturn = True
		Me.txtRingInput_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtRingInput_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRingInput_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRingInput_3.Location = New System.Drawing.Point(136, 179)
		Me.txtRingInput_3.MaxLength = 0
		Me.txtRingInput_3.Name = "txtRingInput_3"
		Me.txtRingInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRingInput_3.Size = New System.Drawing.Size(57, 20)
		Me.txtRingInput_3.TabIndex = 10
		Me.txtRingInput_3.Text = " "
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(132, 216)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(103, 28)
		Me.Label3.TabIndex = 26
		Me.Label3.Text = "Leave flange data blank for no flange."
		'
		'lblGeneral_6
		'
		Me.lblGeneral_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGeneral_6.Location = New System.Drawing.Point(9, 93)
		Me.lblGeneral_6.Name = "lblGeneral_6"
		Me.lblGeneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_6.Size = New System.Drawing.Size(103, 13)
		Me.lblGeneral_6.TabIndex = 25
		Me.lblGeneral_6.Text = "Ring spacing  (mm)"
		'
		'Image2
		'
		Me.Image2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
		Me.Image2.Location = New System.Drawing.Point(12, 216)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(105, 31)
		Me.Image2.TabIndex = 27
		Me.Image2.TabStop = False
		'
		'Image1
		'
		Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(93, 21)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(69, 43)
		Me.Image1.TabIndex = 28
		Me.Image1.TabStop = False
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(30, 36)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(49, 19)
		Me.Label1.TabIndex = 22
		Me.Label1.Text = "Ring type"
		'
		'lblGeneral_18
		'
		Me.lblGeneral_18.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_18.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_18.Location = New System.Drawing.Point(8, 116)
		Me.lblGeneral_18.Name = "lblGeneral_18"
		Me.lblGeneral_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_18.Size = New System.Drawing.Size(121, 17)
		Me.lblGeneral_18.TabIndex = 21
		Me.lblGeneral_18.Text = "web depth       (mm)"
		'
		'lblGeneral_19
		'
		Me.lblGeneral_19.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_19.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_19.Location = New System.Drawing.Point(8, 137)
		Me.lblGeneral_19.Name = "lblGeneral_19"
		Me.lblGeneral_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_19.Size = New System.Drawing.Size(121, 17)
		Me.lblGeneral_19.TabIndex = 20
		Me.lblGeneral_19.Text = "web thickness (mm)"
		'
		'lblGeneral_20
		'
		Me.lblGeneral_20.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_20.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_20.Location = New System.Drawing.Point(9, 158)
		Me.lblGeneral_20.Name = "lblGeneral_20"
		Me.lblGeneral_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_20.Size = New System.Drawing.Size(121, 17)
		Me.lblGeneral_20.TabIndex = 19
		Me.lblGeneral_20.Text = "flange width     (mm)"
		'
		'lblGeneral_7
		'
		Me.lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_7.Location = New System.Drawing.Point(8, 179)
		Me.lblGeneral_7.Name = "lblGeneral_7"
		Me.lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_7.Size = New System.Drawing.Size(113, 17)
		Me.lblGeneral_7.TabIndex = 18
		Me.lblGeneral_7.Text = "flange thick.    (mm)"
		'
		'txtInput_0
		'
		Me.txtInput_0.AcceptsReturn = True
		Me.txtInput_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_0.Location = New System.Drawing.Point(135, 36)
		Me.txtInput_0.MaxLength = 0
		Me.txtInput_0.Name = "txtInput_0"
		Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_0.Size = New System.Drawing.Size(49, 20)
		Me.txtInput_0.TabIndex = 0
		Me.txtInput_0.Text = " "
		'
		'txtInput_1
		'
		Me.txtInput_1.AcceptsReturn = True
		Me.txtInput_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_1.Location = New System.Drawing.Point(135, 57)
		Me.txtInput_1.MaxLength = 0
		Me.txtInput_1.Name = "txtInput_1"
		Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_1.Size = New System.Drawing.Size(49, 20)
		Me.txtInput_1.TabIndex = 1
		Me.txtInput_1.Text = " "
		'
		'txtInput_2
		'
		Me.txtInput_2.AcceptsReturn = True
		Me.txtInput_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_2.Location = New System.Drawing.Point(282, 36)
		Me.txtInput_2.MaxLength = 0
		Me.txtInput_2.Name = "txtInput_2"
		Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_2.Size = New System.Drawing.Size(52, 20)
		Me.txtInput_2.TabIndex = 2
		Me.txtInput_2.Text = " "
		'
		'txtInput_3
		'
		Me.txtInput_3.AcceptsReturn = True
		Me.txtInput_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_3.Location = New System.Drawing.Point(282, 57)
		Me.txtInput_3.MaxLength = 0
		Me.txtInput_3.Name = "txtInput_3"
		Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_3.Size = New System.Drawing.Size(52, 20)
		Me.txtInput_3.TabIndex = 3
		Me.txtInput_3.Text = " "
		'
		'lblError
		'
		Me.lblError.BackColor = System.Drawing.SystemColors.Control
		Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblError.ForeColor = System.Drawing.Color.White
		Me.lblError.Location = New System.Drawing.Point(276, 306)
		Me.lblError.Name = "lblError"
		Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblError.Size = New System.Drawing.Size(172, 28)
		Me.lblError.TabIndex = 39
		Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(387, 60)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(75, 16)
		Me.Label2.TabIndex = 38
		Me.Label2.Text = "(table 9.10-1)"
		'
		'Image3
		'
		Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
		Me.Image3.Location = New System.Drawing.Point(345, 36)
		Me.Image3.Name = "Image3"
		Me.Image3.Size = New System.Drawing.Size(50, 20)
		Me.Image3.TabIndex = 40
		Me.Image3.TabStop = False
		'
		'_lblGeneral_0
		'
		Me._lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_0.Location = New System.Drawing.Point(7, 15)
		Me._lblGeneral_0.Name = "_lblGeneral_0"
		Me._lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_0.Size = New System.Drawing.Size(129, 17)
		Me._lblGeneral_0.TabIndex = 16
		Me._lblGeneral_0.Text = "Still water depths "
		'
		'lblGeneral_1
		'
		Me.lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_1.Location = New System.Drawing.Point(15, 36)
		Me.lblGeneral_1.Name = "lblGeneral_1"
		Me.lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_1.Size = New System.Drawing.Size(120, 19)
		Me.lblGeneral_1.TabIndex = 15
		Me.lblGeneral_1.Text = "surface to sea bed   (m)"
		'
		'lblGeneral_2
		'
		Me.lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_2.Location = New System.Drawing.Point(15, 57)
		Me.lblGeneral_2.Name = "lblGeneral_2"
		Me.lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_2.Size = New System.Drawing.Size(121, 19)
		Me.lblGeneral_2.TabIndex = 14
		Me.lblGeneral_2.Text = "surface to member   (m)"
		'
		'lblGeneral_4
		'
		Me.lblGeneral_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_4.Location = New System.Drawing.Point(213, 36)
		Me.lblGeneral_4.Name = "lblGeneral_4"
		Me.lblGeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_4.Size = New System.Drawing.Size(67, 19)
		Me.lblGeneral_4.TabIndex = 13
		Me.lblGeneral_4.Text = "height    (m)"
		'
		'lblGeneral_5
		'
		Me.lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_5.Location = New System.Drawing.Point(213, 57)
		Me.lblGeneral_5.Name = "lblGeneral_5"
		Me.lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_5.Size = New System.Drawing.Size(67, 19)
		Me.lblGeneral_5.TabIndex = 12
		Me.lblGeneral_5.Text = "length    (m) "
		'
		'_lblGeneral_3
		'
		Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_3.Location = New System.Drawing.Point(204, 15)
		Me._lblGeneral_3.Name = "_lblGeneral_3"
		Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_3.Size = New System.Drawing.Size(89, 17)
		Me._lblGeneral_3.TabIndex = 11
		Me._lblGeneral_3.Text = "Wave data "
		'
		'frmHydroData
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(474, 370)
		Me.ControlBox = False
		Me.Controls.Add(Me.txtGammafG1)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.cmdApplyData)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.txtInput_0)
		Me.Controls.Add(Me.txtInput_1)
		Me.Controls.Add(Me.txtInput_2)
		Me.Controls.Add(Me.txtInput_3)
		Me.Controls.Add(Me.lblError)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Image3)
		Me.Controls.Add(Me._lblGeneral_0)
		Me.Controls.Add(Me.lblGeneral_1)
		Me.Controls.Add(Me.lblGeneral_2)
		Me.Controls.Add(Me.lblGeneral_4)
		Me.Controls.Add(Me.lblGeneral_5)
		Me.Controls.Add(Me._lblGeneral_3)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(367, 156)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmHydroData"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Hydrostatic data"
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
