<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDefinitions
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
	Public WithEvents _lblGen_0 As System.Windows.Forms.Label
	Public WithEvents _imgGlobalAxes_0 As System.Windows.Forms.PictureBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents _imgGlobalAxes_1 As System.Windows.Forms.PictureBox
	Public WithEvents _lblGen_1 As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDefinitions))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me._lblGen_0 = New System.Windows.Forms.Label
		Me._imgGlobalAxes_0 = New System.Windows.Forms.PictureBox
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me._imgGlobalAxes_1 = New System.Windows.Forms.PictureBox
		Me._lblGen_1 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me.Label1 = New System.Windows.Forms.Label
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		CType(Me._imgGlobalAxes_0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._SSTab1_TabPage1.SuspendLayout()
		CType(Me._imgGlobalAxes_1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me.SuspendLayout()
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(_SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage2)
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(3, 3)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 1
		Me.SSTab1.Size = New System.Drawing.Size(400, 457)
		Me.SSTab1.TabIndex = 0
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.Controls.Add(_lblGen_0)
		Me._SSTab1_TabPage0.Controls.Add(_imgGlobalAxes_0)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(392, 431)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Local axes"
		'
		'_lblGen_0
		'
		Me._lblGen_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblGen_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblGen_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGen_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblGen_0.Location = New System.Drawing.Point(6, 27)
		Me._lblGen_0.Name = "_lblGen_0"
		Me._lblGen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGen_0.Size = New System.Drawing.Size(382, 22)
		Me._lblGen_0.TabIndex = 1
		Me._lblGen_0.Text = "Local (CofG) axis system"
		Me._lblGen_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_imgGlobalAxes_0
		'
		Me._imgGlobalAxes_0.BackColor = System.Drawing.Color.White
		Me._imgGlobalAxes_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._imgGlobalAxes_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._imgGlobalAxes_0.Image = CType(resources.GetObject("_imgGlobalAxes_0.Image"), System.Drawing.Image)
		Me._imgGlobalAxes_0.Location = New System.Drawing.Point(6, 48)
		Me._imgGlobalAxes_0.Name = "_imgGlobalAxes_0"
		Me._imgGlobalAxes_0.Size = New System.Drawing.Size(384, 325)
		Me._imgGlobalAxes_0.TabIndex = 2
		Me._imgGlobalAxes_0.TabStop = False
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.Controls.Add(_imgGlobalAxes_1)
		Me._SSTab1_TabPage1.Controls.Add(_lblGen_1)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(392, 431)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "Global axes"
		'
		'_imgGlobalAxes_1
		'
		Me._imgGlobalAxes_1.BackColor = System.Drawing.Color.White
		Me._imgGlobalAxes_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._imgGlobalAxes_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._imgGlobalAxes_1.Image = CType(resources.GetObject("_imgGlobalAxes_1.Image"), System.Drawing.Image)
		Me._imgGlobalAxes_1.Location = New System.Drawing.Point(12, 54)
		Me._imgGlobalAxes_1.Name = "_imgGlobalAxes_1"
		Me._imgGlobalAxes_1.Size = New System.Drawing.Size(370, 386)
		Me._imgGlobalAxes_1.TabIndex = 0
		Me._imgGlobalAxes_1.TabStop = False
		'
		'_lblGen_1
		'
		Me._lblGen_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblGen_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblGen_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGen_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblGen_1.Location = New System.Drawing.Point(12, 33)
		Me._lblGen_1.Name = "_lblGen_1"
		Me._lblGen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGen_1.Size = New System.Drawing.Size(370, 22)
		Me._lblGen_1.TabIndex = 2
		Me._lblGen_1.Text = "Global axis system"
		Me._lblGen_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.Controls.Add(Label1)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(392, 431)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "Geotechnical data"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(39, 87)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(322, 31)
		Me.Label1.TabIndex = 3
		Me.Label1.Text = "For values of Barkan soil coefficients-see Help file."
		'
		'frmDefinitions
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(411, 465)
		Me.Controls.Add(SSTab1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "frmDefinitions"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Definitions"
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		CType(Me._imgGlobalAxes_0, System.ComponentModel.ISupportInitialize).EndInit()
		Me._SSTab1_TabPage1.ResumeLayout(False)
		CType(Me._imgGlobalAxes_1, System.ComponentModel.ISupportInitialize).EndInit()
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
