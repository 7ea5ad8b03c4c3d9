<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCmFactors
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
    Public WithEvents fraMomentPlot As System.Windows.Forms.GroupBox
    Public WithEvents cmdCalculate As System.Windows.Forms.Button
    Public WithEvents txtMoments_0 As System.Windows.Forms.TextBox
    Public WithEvents picMoments As System.Windows.Forms.PictureBox
    Public WithEvents txtMoments_1 As System.Windows.Forms.TextBox
    Public WithEvents lblCmNoTransverseLoad As System.Windows.Forms.Label
    Public WithEvents lblMoments_0 As System.Windows.Forms.Label
    Public WithEvents lblMoments_1 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents optCm_2 As System.Windows.Forms.RadioButton
    Public WithEvents optCm_1 As System.Windows.Forms.RadioButton
    Public WithEvents optCm_0 As System.Windows.Forms.RadioButton
    Public WithEvents cmdApply As System.Windows.Forms.Button
    Public WithEvents fraLoaded As System.Windows.Forms.GroupBox
    Public WithEvents optLoaded_1 As System.Windows.Forms.RadioButton
    Public WithEvents optLoaded_0 As System.Windows.Forms.RadioButton
    Public WithEvents _lblDesMom_1 As System.Windows.Forms.Label
    Public WithEvents lblCmTransverseLoad_5 As System.Windows.Forms.Label
    Public WithEvents lblCmTransverseLoad_4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblCmTransverseLoad_3 As System.Windows.Forms.Label
    Public WithEvents lblCmTransverseLoad_2 As System.Windows.Forms.Label
    Public WithEvents lblCmTransverseLoad_1 As System.Windows.Forms.Label
    Public WithEvents lblCmTransverseLoad_0 As System.Windows.Forms.Label
    Public WithEvents lblError As System.Windows.Forms.Label
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.fraMomentPlot = New System.Windows.Forms.GroupBox
        Me.cmdCalculate = New System.Windows.Forms.Button
        Me.txtMoments_0 = New System.Windows.Forms.TextBox
        Me.picMoments = New System.Windows.Forms.PictureBox
        Me.txtMoments_1 = New System.Windows.Forms.TextBox
        Me.lblCmNoTransverseLoad = New System.Windows.Forms.Label
        Me.lblMoments_0 = New System.Windows.Forms.Label
        Me.lblMoments_1 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.optCm_2 = New System.Windows.Forms.RadioButton
        Me.optCm_1 = New System.Windows.Forms.RadioButton
        Me.optCm_0 = New System.Windows.Forms.RadioButton
        Me.cmdApply = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.fraLoaded = New System.Windows.Forms.GroupBox
        Me.optLoaded_1 = New System.Windows.Forms.RadioButton
        Me.optLoaded_0 = New System.Windows.Forms.RadioButton
        Me._lblDesMom_1 = New System.Windows.Forms.Label
        Me.lblCmTransverseLoad_5 = New System.Windows.Forms.Label
        Me.lblCmTransverseLoad_4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCmTransverseLoad_3 = New System.Windows.Forms.Label
        Me.lblCmTransverseLoad_2 = New System.Windows.Forms.Label
        Me.lblCmTransverseLoad_1 = New System.Windows.Forms.Label
        Me.lblCmTransverseLoad_0 = New System.Windows.Forms.Label
        Me.lblError = New System.Windows.Forms.Label
        Me.fraMomentPlot.SuspendLayout()
        CType(Me.picMoments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.fraLoaded.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraMomentPlot
        '
        Me.fraMomentPlot.BackColor = System.Drawing.SystemColors.Control
        Me.fraMomentPlot.Controls.Add(Me.cmdCalculate)
        Me.fraMomentPlot.Controls.Add(Me.txtMoments_0)
        Me.fraMomentPlot.Controls.Add(Me.picMoments)
        Me.fraMomentPlot.Controls.Add(Me.txtMoments_1)
        Me.fraMomentPlot.Controls.Add(Me.lblCmNoTransverseLoad)
        Me.fraMomentPlot.Controls.Add(Me.lblMoments_0)
        Me.fraMomentPlot.Controls.Add(Me.lblMoments_1)
        Me.fraMomentPlot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMomentPlot.Location = New System.Drawing.Point(6, 122)
        Me.fraMomentPlot.Name = "fraMomentPlot"
        Me.fraMomentPlot.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMomentPlot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMomentPlot.Size = New System.Drawing.Size(192, 208)
        Me.fraMomentPlot.TabIndex = 30
        Me.fraMomentPlot.TabStop = False
        Me.fraMomentPlot.Text = "End moments"
        Me.fraMomentPlot.Visible = False
        '
        'cmdCalculate
        '
        Me.cmdCalculate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalculate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalculate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalculate.Location = New System.Drawing.Point(95, 64)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalculate.Size = New System.Drawing.Size(69, 22)
        Me.cmdCalculate.TabIndex = 26
        Me.cmdCalculate.Text = "Calculate"
        Me.cmdCalculate.UseVisualStyleBackColor = True
        '
        'txtMoments_0
        '
        Me.txtMoments_0.AcceptsReturn = True
        Me.txtMoments_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtMoments_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMoments_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMoments_0.Location = New System.Drawing.Point(98, 15)
        Me.txtMoments_0.MaxLength = 0
        Me.txtMoments_0.Name = "txtMoments_0"
        Me.txtMoments_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMoments_0.Size = New System.Drawing.Size(66, 20)
        Me.txtMoments_0.TabIndex = 0
        '
        'picMoments
        '
        Me.picMoments.BackColor = System.Drawing.SystemColors.Window
        Me.picMoments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picMoments.Cursor = System.Windows.Forms.Cursors.Default
        Me.picMoments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picMoments.Location = New System.Drawing.Point(9, 109)
        Me.picMoments.Name = "picMoments"
        Me.picMoments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picMoments.Size = New System.Drawing.Size(172, 87)
        Me.picMoments.TabIndex = 14
        Me.picMoments.TabStop = False
        '
        'txtMoments_1
        '
        Me.txtMoments_1.AcceptsReturn = True
        Me.txtMoments_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtMoments_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMoments_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMoments_1.Location = New System.Drawing.Point(98, 38)
        Me.txtMoments_1.MaxLength = 0
        Me.txtMoments_1.Name = "txtMoments_1"
        Me.txtMoments_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMoments_1.Size = New System.Drawing.Size(66, 20)
        Me.txtMoments_1.TabIndex = 1
        '
        'lblCmNoTransverseLoad
        '
        Me.lblCmNoTransverseLoad.BackColor = System.Drawing.SystemColors.Control
        Me.lblCmNoTransverseLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCmNoTransverseLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCmNoTransverseLoad.Location = New System.Drawing.Point(73, 90)
        Me.lblCmNoTransverseLoad.Name = "lblCmNoTransverseLoad"
        Me.lblCmNoTransverseLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCmNoTransverseLoad.Size = New System.Drawing.Size(91, 16)
        Me.lblCmNoTransverseLoad.TabIndex = 17
        '
        'lblMoments_0
        '
        Me.lblMoments_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblMoments_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMoments_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMoments_0.Location = New System.Drawing.Point(11, 18)
        Me.lblMoments_0.Name = "lblMoments_0"
        Me.lblMoments_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMoments_0.Size = New System.Drawing.Size(98, 14)
        Me.lblMoments_0.TabIndex = 16
        Me.lblMoments_0.Text = "Moment at end 1"
        '
        'lblMoments_1
        '
        Me.lblMoments_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblMoments_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMoments_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMoments_1.Location = New System.Drawing.Point(11, 41)
        Me.lblMoments_1.Name = "lblMoments_1"
        Me.lblMoments_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMoments_1.Size = New System.Drawing.Size(98, 14)
        Me.lblMoments_1.TabIndex = 15
        Me.lblMoments_1.Text = "Moment at end 2"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optCm_2)
        Me.Frame2.Controls.Add(Me.optCm_1)
        Me.Frame2.Controls.Add(Me.optCm_0)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(6, 7)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(192, 45)
        Me.Frame2.TabIndex = 29
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Cm to apply "
        '
        'optCm_2
        '
        Me.optCm_2.BackColor = System.Drawing.SystemColors.Control
        Me.optCm_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optCm_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCm_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCm_2.Location = New System.Drawing.Point(124, 19)
        Me.optCm_2.Name = "optCm_2"
        Me.optCm_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCm_2.Size = New System.Drawing.Size(47, 17)
        Me.optCm_2.TabIndex = 25
        Me.optCm_2.TabStop = True
        Me.optCm_2.Text = "Both"
        Me.optCm_2.UseVisualStyleBackColor = False
        '
        'optCm_1
        '
        Me.optCm_1.BackColor = System.Drawing.SystemColors.Control
        Me.optCm_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optCm_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCm_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCm_1.Location = New System.Drawing.Point(68, 18)
        Me.optCm_1.Name = "optCm_1"
        Me.optCm_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCm_1.Size = New System.Drawing.Size(50, 17)
        Me.optCm_1.TabIndex = 12
        Me.optCm_1.TabStop = True
        Me.optCm_1.Text = "Cmz"
        Me.optCm_1.UseVisualStyleBackColor = False
        '
        'optCm_0
        '
        Me.optCm_0.BackColor = System.Drawing.SystemColors.Control
        Me.optCm_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optCm_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCm_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCm_0.Location = New System.Drawing.Point(9, 18)
        Me.optCm_0.Name = "optCm_0"
        Me.optCm_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCm_0.Size = New System.Drawing.Size(53, 17)
        Me.optCm_0.TabIndex = 11
        Me.optCm_0.TabStop = True
        Me.optCm_0.Text = "Cmy"
        Me.optCm_0.UseVisualStyleBackColor = False
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.Enabled = False
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(122, 362)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(70, 22)
        Me.cmdApply.TabIndex = 27
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(17, 363)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(65, 22)
        Me.cmdCancel.TabIndex = 26
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'fraLoaded
        '
        Me.fraLoaded.BackColor = System.Drawing.SystemColors.Control
        Me.fraLoaded.Controls.Add(Me.optLoaded_1)
        Me.fraLoaded.Controls.Add(Me.optLoaded_0)
        Me.fraLoaded.Controls.Add(Me._lblDesMom_1)
        Me.fraLoaded.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraLoaded.Location = New System.Drawing.Point(6, 58)
        Me.fraLoaded.Name = "fraLoaded"
        Me.fraLoaded.Padding = New System.Windows.Forms.Padding(0)
        Me.fraLoaded.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraLoaded.Size = New System.Drawing.Size(193, 58)
        Me.fraLoaded.TabIndex = 25
        Me.fraLoaded.TabStop = False
        '
        'optLoaded_1
        '
        Me.optLoaded_1.BackColor = System.Drawing.SystemColors.Control
        Me.optLoaded_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optLoaded_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLoaded_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoaded_1.Location = New System.Drawing.Point(128, 35)
        Me.optLoaded_1.Name = "optLoaded_1"
        Me.optLoaded_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLoaded_1.Size = New System.Drawing.Size(43, 17)
        Me.optLoaded_1.TabIndex = 3
        Me.optLoaded_1.TabStop = True
        Me.optLoaded_1.Text = "No"
        Me.optLoaded_1.UseVisualStyleBackColor = False
        '
        'optLoaded_0
        '
        Me.optLoaded_0.BackColor = System.Drawing.SystemColors.Control
        Me.optLoaded_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optLoaded_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLoaded_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoaded_0.Location = New System.Drawing.Point(124, 13)
        Me.optLoaded_0.Name = "optLoaded_0"
        Me.optLoaded_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLoaded_0.Size = New System.Drawing.Size(47, 16)
        Me.optLoaded_0.TabIndex = 4
        Me.optLoaded_0.TabStop = True
        Me.optLoaded_0.Text = "Yes"
        Me.optLoaded_0.UseVisualStyleBackColor = False
        '
        '_lblDesMom_1
        '
        Me._lblDesMom_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblDesMom_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDesMom_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDesMom_1.Location = New System.Drawing.Point(9, 12)
        Me._lblDesMom_1.Name = "_lblDesMom_1"
        Me._lblDesMom_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDesMom_1.Size = New System.Drawing.Size(98, 42)
        Me._lblDesMom_1.TabIndex = 6
        Me._lblDesMom_1.Text = "Is member loaded between points of lateral support ?"
        '
        'lblCmTransverseLoad_5
        '
        Me.lblCmTransverseLoad_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblCmTransverseLoad_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCmTransverseLoad_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCmTransverseLoad_5.Location = New System.Drawing.Point(103, 210)
        Me.lblCmTransverseLoad_5.Name = "lblCmTransverseLoad_5"
        Me.lblCmTransverseLoad_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCmTransverseLoad_5.Size = New System.Drawing.Size(95, 16)
        Me.lblCmTransverseLoad_5.TabIndex = 37
        '
        'lblCmTransverseLoad_4
        '
        Me.lblCmTransverseLoad_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblCmTransverseLoad_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCmTransverseLoad_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCmTransverseLoad_4.Location = New System.Drawing.Point(10, 210)
        Me.lblCmTransverseLoad_4.Name = "lblCmTransverseLoad_4"
        Me.lblCmTransverseLoad_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCmTransverseLoad_4.Size = New System.Drawing.Size(87, 16)
        Me.lblCmTransverseLoad_4.TabIndex = 36
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(162, 16)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Cm = 1 - 0.4 * fc/fe  or 0.85"
        '
        'lblCmTransverseLoad_3
        '
        Me.lblCmTransverseLoad_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblCmTransverseLoad_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCmTransverseLoad_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCmTransverseLoad_3.Location = New System.Drawing.Point(103, 188)
        Me.lblCmTransverseLoad_3.Name = "lblCmTransverseLoad_3"
        Me.lblCmTransverseLoad_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCmTransverseLoad_3.Size = New System.Drawing.Size(95, 16)
        Me.lblCmTransverseLoad_3.TabIndex = 34
        '
        'lblCmTransverseLoad_2
        '
        Me.lblCmTransverseLoad_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblCmTransverseLoad_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCmTransverseLoad_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCmTransverseLoad_2.Location = New System.Drawing.Point(10, 188)
        Me.lblCmTransverseLoad_2.Name = "lblCmTransverseLoad_2"
        Me.lblCmTransverseLoad_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCmTransverseLoad_2.Size = New System.Drawing.Size(87, 16)
        Me.lblCmTransverseLoad_2.TabIndex = 33
        '
        'lblCmTransverseLoad_1
        '
        Me.lblCmTransverseLoad_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCmTransverseLoad_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCmTransverseLoad_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCmTransverseLoad_1.Location = New System.Drawing.Point(103, 165)
        Me.lblCmTransverseLoad_1.Name = "lblCmTransverseLoad_1"
        Me.lblCmTransverseLoad_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCmTransverseLoad_1.Size = New System.Drawing.Size(95, 16)
        Me.lblCmTransverseLoad_1.TabIndex = 32
        '
        'lblCmTransverseLoad_0
        '
        Me.lblCmTransverseLoad_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblCmTransverseLoad_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCmTransverseLoad_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCmTransverseLoad_0.Location = New System.Drawing.Point(10, 165)
        Me.lblCmTransverseLoad_0.Name = "lblCmTransverseLoad_0"
        Me.lblCmTransverseLoad_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCmTransverseLoad_0.Size = New System.Drawing.Size(87, 16)
        Me.lblCmTransverseLoad_0.TabIndex = 31
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.SystemColors.Control
        Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblError.ForeColor = System.Drawing.Color.White
        Me.lblError.Location = New System.Drawing.Point(24, 333)
        Me.lblError.Name = "lblError"
        Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblError.Size = New System.Drawing.Size(152, 27)
        Me.lblError.TabIndex = 28
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmCmFactors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(208, 393)
        Me.Controls.Add(Me.fraMomentPlot)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.fraLoaded)
        Me.Controls.Add(Me.lblCmTransverseLoad_5)
        Me.Controls.Add(Me.lblCmTransverseLoad_4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCmTransverseLoad_3)
        Me.Controls.Add(Me.lblCmTransverseLoad_2)
        Me.Controls.Add(Me.lblCmTransverseLoad_1)
        Me.Controls.Add(Me.lblCmTransverseLoad_0)
        Me.Controls.Add(Me.lblError)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(442, 98)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCmFactors"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cm factors (BS EN 19902)"
        Me.fraMomentPlot.ResumeLayout(False)
        Me.fraMomentPlot.PerformLayout()
        CType(Me.picMoments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.fraLoaded.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
