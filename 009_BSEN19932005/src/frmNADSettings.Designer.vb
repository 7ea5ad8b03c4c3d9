<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNADSettings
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
	Public WithEvents txtAlphaLT_d As System.Windows.Forms.TextBox
	Public WithEvents txtAlphaLT_c As System.Windows.Forms.TextBox
	Public WithEvents txtAlphaLT_b As System.Windows.Forms.TextBox
	Public WithEvents txtAlphaLT_a As System.Windows.Forms.TextBox
	Public WithEvents txtIn_3 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_2 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_0 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_1 As System.Windows.Forms.TextBox
	Public WithEvents cmdApply As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents imgGen_3 As System.Windows.Forms.PictureBox
	Public WithEvents imgGen_2 As System.Windows.Forms.PictureBox
	Public WithEvents imgGen_1 As System.Windows.Forms.PictureBox
	Public WithEvents imgGen_0 As System.Windows.Forms.PictureBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblGen_3 As System.Windows.Forms.Label
	Public WithEvents lblGen_2 As System.Windows.Forms.Label
	Public WithEvents lblGen_0 As System.Windows.Forms.Label
	Public WithEvents lblGen_1 As System.Windows.Forms.Label
	Public WithEvents lblError As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNADSettings))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtAlphaLT_d = New System.Windows.Forms.TextBox()
        Me.txtAlphaLT_c = New System.Windows.Forms.TextBox()
        Me.txtAlphaLT_b = New System.Windows.Forms.TextBox()
        Me.txtAlphaLT_a = New System.Windows.Forms.TextBox()
        Me.txtIn_3 = New System.Windows.Forms.TextBox()
        Me.txtIn_2 = New System.Windows.Forms.TextBox()
        Me.txtIn_0 = New System.Windows.Forms.TextBox()
        Me.txtIn_1 = New System.Windows.Forms.TextBox()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.imgGen_3 = New System.Windows.Forms.PictureBox()
        Me.imgGen_2 = New System.Windows.Forms.PictureBox()
        Me.imgGen_1 = New System.Windows.Forms.PictureBox()
        Me.imgGen_0 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblGen_3 = New System.Windows.Forms.Label()
        Me.lblGen_2 = New System.Windows.Forms.Label()
        Me.lblGen_0 = New System.Windows.Forms.Label()
        Me.lblGen_1 = New System.Windows.Forms.Label()
        Me.lblError = New System.Windows.Forms.Label()
        Me.lblLine1 = New System.Windows.Forms.Label()
        Me.lblLine2 = New System.Windows.Forms.Label()
        Me.lblGm0 = New System.Windows.Forms.Label()
        Me.lblGm1 = New System.Windows.Forms.Label()
        Me.lblNeta = New System.Windows.Forms.Label()
        Me.lblGm5 = New System.Windows.Forms.Label()
        CType(Me.imgGen_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgGen_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgGen_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgGen_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAlphaLT_d
        '
        Me.txtAlphaLT_d.AcceptsReturn = True
        Me.txtAlphaLT_d.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlphaLT_d.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAlphaLT_d.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAlphaLT_d.Location = New System.Drawing.Point(204, 196)
        Me.txtAlphaLT_d.MaxLength = 0
        Me.txtAlphaLT_d.Name = "txtAlphaLT_d"
        Me.txtAlphaLT_d.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAlphaLT_d.Size = New System.Drawing.Size(37, 20)
        Me.txtAlphaLT_d.TabIndex = 22
        '
        'txtAlphaLT_c
        '
        Me.txtAlphaLT_c.AcceptsReturn = True
        Me.txtAlphaLT_c.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlphaLT_c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAlphaLT_c.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAlphaLT_c.Location = New System.Drawing.Point(171, 196)
        Me.txtAlphaLT_c.MaxLength = 0
        Me.txtAlphaLT_c.Name = "txtAlphaLT_c"
        Me.txtAlphaLT_c.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAlphaLT_c.Size = New System.Drawing.Size(37, 20)
        Me.txtAlphaLT_c.TabIndex = 21
        '
        'txtAlphaLT_b
        '
        Me.txtAlphaLT_b.AcceptsReturn = True
        Me.txtAlphaLT_b.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlphaLT_b.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAlphaLT_b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAlphaLT_b.Location = New System.Drawing.Point(138, 196)
        Me.txtAlphaLT_b.MaxLength = 0
        Me.txtAlphaLT_b.Name = "txtAlphaLT_b"
        Me.txtAlphaLT_b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAlphaLT_b.Size = New System.Drawing.Size(37, 20)
        Me.txtAlphaLT_b.TabIndex = 20
        '
        'txtAlphaLT_a
        '
        Me.txtAlphaLT_a.AcceptsReturn = True
        Me.txtAlphaLT_a.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlphaLT_a.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAlphaLT_a.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAlphaLT_a.Location = New System.Drawing.Point(105, 196)
        Me.txtAlphaLT_a.MaxLength = 0
        Me.txtAlphaLT_a.Name = "txtAlphaLT_a"
        Me.txtAlphaLT_a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAlphaLT_a.Size = New System.Drawing.Size(37, 20)
        Me.txtAlphaLT_a.TabIndex = 19
        '
        'txtIn_3
        '
        Me.txtIn_3.AcceptsReturn = True
        Me.txtIn_3.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_3.Location = New System.Drawing.Point(105, 124)
        Me.txtIn_3.MaxLength = 0
        Me.txtIn_3.Name = "txtIn_3"
        Me.txtIn_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_3.Size = New System.Drawing.Size(34, 20)
        Me.txtIn_3.TabIndex = 6
        '
        'txtIn_2
        '
        Me.txtIn_2.AcceptsReturn = True
        Me.txtIn_2.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_2.Location = New System.Drawing.Point(105, 250)
        Me.txtIn_2.MaxLength = 0
        Me.txtIn_2.Name = "txtIn_2"
        Me.txtIn_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_2.Size = New System.Drawing.Size(34, 20)
        Me.txtIn_2.TabIndex = 5
        '
        'txtIn_0
        '
        Me.txtIn_0.AcceptsReturn = True
        Me.txtIn_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_0.Location = New System.Drawing.Point(105, 70)
        Me.txtIn_0.MaxLength = 0
        Me.txtIn_0.Name = "txtIn_0"
        Me.txtIn_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_0.Size = New System.Drawing.Size(34, 20)
        Me.txtIn_0.TabIndex = 4
        '
        'txtIn_1
        '
        Me.txtIn_1.AcceptsReturn = True
        Me.txtIn_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_1.Location = New System.Drawing.Point(105, 97)
        Me.txtIn_1.MaxLength = 0
        Me.txtIn_1.Name = "txtIn_1"
        Me.txtIn_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_1.Size = New System.Drawing.Size(34, 20)
        Me.txtIn_1.TabIndex = 3
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(161, 323)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(76, 22)
        Me.cmdApply.TabIndex = 1
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(19, 323)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(76, 22)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(13, 253)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(46, 16)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "2.2"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(204, 178)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(37, 19)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "d"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(171, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(37, 19)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "c"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(138, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(37, 19)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "b"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(105, 178)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(37, 19)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "a"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 196)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(100, 19)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = " Imperfection factor"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 178)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(100, 19)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = " Buckling curve"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "6.3.2.2 (2)"
        '
        'imgGen_3
        '
        Me.imgGen_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgGen_3.Image = CType(resources.GetObject("imgGen_3.Image"), System.Drawing.Image)
        Me.imgGen_3.Location = New System.Drawing.Point(147, 121)
        Me.imgGen_3.Name = "imgGen_3"
        Me.imgGen_3.Size = New System.Drawing.Size(32, 16)
        Me.imgGen_3.TabIndex = 25
        Me.imgGen_3.TabStop = False
        Me.imgGen_3.Visible = False
        '
        'imgGen_2
        '
        Me.imgGen_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgGen_2.Image = CType(resources.GetObject("imgGen_2.Image"), System.Drawing.Image)
        Me.imgGen_2.Location = New System.Drawing.Point(161, 250)
        Me.imgGen_2.Name = "imgGen_2"
        Me.imgGen_2.Size = New System.Drawing.Size(32, 16)
        Me.imgGen_2.TabIndex = 26
        Me.imgGen_2.TabStop = False
        Me.imgGen_2.Visible = False
        '
        'imgGen_1
        '
        Me.imgGen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgGen_1.Image = CType(resources.GetObject("imgGen_1.Image"), System.Drawing.Image)
        Me.imgGen_1.Location = New System.Drawing.Point(147, 97)
        Me.imgGen_1.Name = "imgGen_1"
        Me.imgGen_1.Size = New System.Drawing.Size(32, 16)
        Me.imgGen_1.TabIndex = 27
        Me.imgGen_1.TabStop = False
        Me.imgGen_1.Visible = False
        '
        'imgGen_0
        '
        Me.imgGen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgGen_0.Image = CType(resources.GetObject("imgGen_0.Image"), System.Drawing.Image)
        Me.imgGen_0.Location = New System.Drawing.Point(147, 70)
        Me.imgGen_0.Name = "imgGen_0"
        Me.imgGen_0.Size = New System.Drawing.Size(32, 16)
        Me.imgGen_0.TabIndex = 28
        Me.imgGen_0.TabStop = False
        Me.imgGen_0.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(151, 61)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "National Annex values for BS EN 1993-1-1:2005"
        '
        'lblGen_3
        '
        Me.lblGen_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGen_3.Location = New System.Drawing.Point(9, 127)
        Me.lblGen_3.Name = "lblGen_3"
        Me.lblGen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_3.Size = New System.Drawing.Size(37, 16)
        Me.lblGen_3.TabIndex = 10
        Me.lblGen_3.Text = "6.2.6"
        '
        'lblGen_2
        '
        Me.lblGen_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGen_2.Location = New System.Drawing.Point(6, 231)
        Me.lblGen_2.Name = "lblGen_2"
        Me.lblGen_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_2.Size = New System.Drawing.Size(99, 16)
        Me.lblGen_2.TabIndex = 9
        Me.lblGen_2.Text = "BS EN 1993-1-8"
        '
        'lblGen_0
        '
        Me.lblGen_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGen_0.Location = New System.Drawing.Point(9, 73)
        Me.lblGen_0.Name = "lblGen_0"
        Me.lblGen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_0.Size = New System.Drawing.Size(37, 16)
        Me.lblGen_0.TabIndex = 8
        Me.lblGen_0.Text = "6.1.1"
        '
        'lblGen_1
        '
        Me.lblGen_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGen_1.Location = New System.Drawing.Point(9, 100)
        Me.lblGen_1.Name = "lblGen_1"
        Me.lblGen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_1.Size = New System.Drawing.Size(37, 16)
        Me.lblGen_1.TabIndex = 7
        Me.lblGen_1.Text = "6.1.1"
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.SystemColors.Control
        Me.lblError.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.Color.White
        Me.lblError.Location = New System.Drawing.Point(22, 286)
        Me.lblError.Name = "lblError"
        Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblError.Size = New System.Drawing.Size(214, 31)
        Me.lblError.TabIndex = 2
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblError.Visible = False
        '
        'lblLine1
        '
        Me.lblLine1.BackColor = System.Drawing.Color.Black
        Me.lblLine1.Location = New System.Drawing.Point(12, 223)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.Size = New System.Drawing.Size(228, 2)
        Me.lblLine1.TabIndex = 29
        '
        'lblLine2
        '
        Me.lblLine2.BackColor = System.Drawing.Color.Black
        Me.lblLine2.Location = New System.Drawing.Point(16, 277)
        Me.lblLine2.Name = "lblLine2"
        Me.lblLine2.Size = New System.Drawing.Size(224, 2)
        Me.lblLine2.TabIndex = 30
        '
        'lblGm0
        '
        Me.lblGm0.AutoSize = True
        Me.lblGm0.Location = New System.Drawing.Point(71, 73)
        Me.lblGm0.Name = "lblGm0"
        Me.lblGm0.Size = New System.Drawing.Size(21, 13)
        Me.lblGm0.TabIndex = 31
        Me.lblGm0.Text = "m0"
        '
        'lblGm1
        '
        Me.lblGm1.AutoSize = True
        Me.lblGm1.Location = New System.Drawing.Point(71, 100)
        Me.lblGm1.Name = "lblGm1"
        Me.lblGm1.Size = New System.Drawing.Size(21, 13)
        Me.lblGm1.TabIndex = 32
        Me.lblGm1.Text = "m1"
        '
        'lblNeta
        '
        Me.lblNeta.AutoSize = True
        Me.lblNeta.Location = New System.Drawing.Point(71, 127)
        Me.lblNeta.Name = "lblNeta"
        Me.lblNeta.Size = New System.Drawing.Size(28, 13)
        Me.lblNeta.TabIndex = 33
        Me.lblNeta.Text = "neta"
        '
        'lblGm5
        '
        Me.lblGm5.AutoSize = True
        Me.lblGm5.Location = New System.Drawing.Point(71, 253)
        Me.lblGm5.Name = "lblGm5"
        Me.lblGm5.Size = New System.Drawing.Size(21, 13)
        Me.lblGm5.TabIndex = 34
        Me.lblGm5.Text = "m5"
        '
        'frmNADSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(249, 353)
        Me.Controls.Add(Me.lblGm5)
        Me.Controls.Add(Me.lblNeta)
        Me.Controls.Add(Me.lblGm1)
        Me.Controls.Add(Me.lblGm0)
        Me.Controls.Add(Me.lblLine2)
        Me.Controls.Add(Me.lblLine1)
        Me.Controls.Add(Me.txtAlphaLT_d)
        Me.Controls.Add(Me.txtAlphaLT_c)
        Me.Controls.Add(Me.txtAlphaLT_b)
        Me.Controls.Add(Me.txtAlphaLT_a)
        Me.Controls.Add(Me.txtIn_3)
        Me.Controls.Add(Me.txtIn_2)
        Me.Controls.Add(Me.txtIn_0)
        Me.Controls.Add(Me.txtIn_1)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.imgGen_3)
        Me.Controls.Add(Me.imgGen_2)
        Me.Controls.Add(Me.imgGen_1)
        Me.Controls.Add(Me.imgGen_0)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblGen_3)
        Me.Controls.Add(Me.lblGen_2)
        Me.Controls.Add(Me.lblGen_0)
        Me.Controls.Add(Me.lblGen_1)
        Me.Controls.Add(Me.lblError)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(280, 151)
        Me.Name = "frmNADSettings"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Settings"
        CType(Me.imgGen_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgGen_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgGen_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgGen_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLine1 As System.Windows.Forms.Label
    Friend WithEvents lblLine2 As System.Windows.Forms.Label
    Friend WithEvents lblGm0 As System.Windows.Forms.Label
    Friend WithEvents lblGm1 As System.Windows.Forms.Label
    Friend WithEvents lblNeta As System.Windows.Forms.Label
    Friend WithEvents lblGm5 As System.Windows.Forms.Label
#End Region
End Class
