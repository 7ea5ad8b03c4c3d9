Namespace AISC_360_22
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAISC360_phi_omega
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
    Public WithEvents cmdReset As System.Windows.Forms.Button
    Public WithEvents cmdApply As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents txtOmega_v As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_v As System.Windows.Forms.TextBox
    Public WithEvents txtOmega_b As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_b As System.Windows.Forms.TextBox
    Public WithEvents txtOmega_c As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_c As System.Windows.Forms.TextBox
    Public WithEvents txtOmega_t As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_t As System.Windows.Forms.TextBox
    Public WithEvents lblError As System.Windows.Forms.Label
    Public WithEvents lblnotes As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblOmega As System.Windows.Forms.Label
    Public WithEvents lblPhi As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAISC360_phi_omega))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.txtOmega_v = New System.Windows.Forms.TextBox()
        Me.txtPhi_v = New System.Windows.Forms.TextBox()
        Me.txtOmega_b = New System.Windows.Forms.TextBox()
        Me.txtPhi_b = New System.Windows.Forms.TextBox()
        Me.txtOmega_c = New System.Windows.Forms.TextBox()
        Me.txtPhi_c = New System.Windows.Forms.TextBox()
        Me.txtOmega_t = New System.Windows.Forms.TextBox()
        Me.txtPhi_t = New System.Windows.Forms.TextBox()
        Me.lblError = New System.Windows.Forms.Label()
        Me.lblnotes = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblOmega = New System.Windows.Forms.Label()
        Me.lblPhi = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(250, 179)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(64, 22)
        Me.cmdReset.TabIndex = 17
        Me.cmdReset.Text = "Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(120, 179)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(97, 22)
        Me.cmdApply.TabIndex = 15
        Me.cmdApply.Text = "Apply factors"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(9, 179)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(76, 22)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'txtOmega_v
        '
        Me.txtOmega_v.AcceptsReturn = True
        Me.txtOmega_v.BackColor = System.Drawing.SystemColors.Window
        Me.txtOmega_v.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOmega_v.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOmega_v.Location = New System.Drawing.Point(102, 113)
        Me.txtOmega_v.MaxLength = 0
        Me.txtOmega_v.Name = "txtOmega_v"
        Me.txtOmega_v.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOmega_v.Size = New System.Drawing.Size(38, 20)
        Me.txtOmega_v.TabIndex = 13
        Me.txtOmega_v.Text = "1.67"
        '
        'txtPhi_v
        '
        Me.txtPhi_v.AcceptsReturn = True
        Me.txtPhi_v.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhi_v.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhi_v.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhi_v.Location = New System.Drawing.Point(99, 113)
        Me.txtPhi_v.MaxLength = 0
        Me.txtPhi_v.Name = "txtPhi_v"
        Me.txtPhi_v.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhi_v.Size = New System.Drawing.Size(38, 20)
        Me.txtPhi_v.TabIndex = 12
        Me.txtPhi_v.Text = "0.90"
        '
        'txtOmega_b
        '
        Me.txtOmega_b.AcceptsReturn = True
        Me.txtOmega_b.BackColor = System.Drawing.SystemColors.Window
        Me.txtOmega_b.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOmega_b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOmega_b.Location = New System.Drawing.Point(102, 86)
        Me.txtOmega_b.MaxLength = 0
        Me.txtOmega_b.Name = "txtOmega_b"
        Me.txtOmega_b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOmega_b.Size = New System.Drawing.Size(38, 20)
        Me.txtOmega_b.TabIndex = 10
        Me.txtOmega_b.Text = "1.67"
        '
        'txtPhi_b
        '
        Me.txtPhi_b.AcceptsReturn = True
        Me.txtPhi_b.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhi_b.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhi_b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhi_b.Location = New System.Drawing.Point(99, 86)
        Me.txtPhi_b.MaxLength = 0
        Me.txtPhi_b.Name = "txtPhi_b"
        Me.txtPhi_b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhi_b.Size = New System.Drawing.Size(38, 20)
        Me.txtPhi_b.TabIndex = 9
        Me.txtPhi_b.Text = "0.90"
        '
        'txtOmega_c
        '
        Me.txtOmega_c.AcceptsReturn = True
        Me.txtOmega_c.BackColor = System.Drawing.SystemColors.Window
        Me.txtOmega_c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOmega_c.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOmega_c.Location = New System.Drawing.Point(102, 59)
        Me.txtOmega_c.MaxLength = 0
        Me.txtOmega_c.Name = "txtOmega_c"
        Me.txtOmega_c.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOmega_c.Size = New System.Drawing.Size(38, 20)
        Me.txtOmega_c.TabIndex = 7
        Me.txtOmega_c.Text = "1.67"
        '
        'txtPhi_c
        '
        Me.txtPhi_c.AcceptsReturn = True
        Me.txtPhi_c.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhi_c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhi_c.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhi_c.Location = New System.Drawing.Point(99, 59)
        Me.txtPhi_c.MaxLength = 0
        Me.txtPhi_c.Name = "txtPhi_c"
        Me.txtPhi_c.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhi_c.Size = New System.Drawing.Size(38, 20)
        Me.txtPhi_c.TabIndex = 6
        Me.txtPhi_c.Text = "0.90"
        '
        'txtOmega_t
        '
        Me.txtOmega_t.AcceptsReturn = True
        Me.txtOmega_t.BackColor = System.Drawing.SystemColors.Window
        Me.txtOmega_t.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOmega_t.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOmega_t.Location = New System.Drawing.Point(102, 32)
        Me.txtOmega_t.MaxLength = 0
        Me.txtOmega_t.Name = "txtOmega_t"
        Me.txtOmega_t.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOmega_t.Size = New System.Drawing.Size(38, 20)
        Me.txtOmega_t.TabIndex = 1
        Me.txtOmega_t.Text = "1.67"
        '
        'txtPhi_t
        '
        Me.txtPhi_t.AcceptsReturn = True
        Me.txtPhi_t.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhi_t.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhi_t.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhi_t.Location = New System.Drawing.Point(99, 32)
        Me.txtPhi_t.MaxLength = 0
        Me.txtPhi_t.Name = "txtPhi_t"
        Me.txtPhi_t.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhi_t.Size = New System.Drawing.Size(38, 20)
        Me.txtPhi_t.TabIndex = 0
        Me.txtPhi_t.Text = "0.90"
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.SystemColors.Control
        Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.Color.White
        Me.lblError.Location = New System.Drawing.Point(168, 150)
        Me.lblError.Name = "lblError"
        Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblError.Size = New System.Drawing.Size(136, 16)
        Me.lblError.TabIndex = 18
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblnotes
        '
        Me.lblnotes.BackColor = System.Drawing.SystemColors.Control
        Me.lblnotes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblnotes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblnotes.Location = New System.Drawing.Point(168, 27)
        Me.lblnotes.Name = "lblnotes"
        Me.lblnotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblnotes.Size = New System.Drawing.Size(170, 118)
        Me.lblnotes.TabIndex = 16
        Me.lblnotes.Text = "Label7"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(9, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(76, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Shear (G1.)"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(9, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(82, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Flexure (F1.(1))"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(9, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Compression (E1.)"
        '
        'lblOmega
        '
        Me.lblOmega.BackColor = System.Drawing.SystemColors.Control
        Me.lblOmega.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOmega.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOmega.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOmega.Location = New System.Drawing.Point(105, 11)
        Me.lblOmega.Name = "lblOmega"
        Me.lblOmega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOmega.Size = New System.Drawing.Size(20, 19)
        Me.lblOmega.TabIndex = 4
        Me.lblOmega.Text = "O"
        '
        'lblPhi
        '
        Me.lblPhi.BackColor = System.Drawing.SystemColors.Control
        Me.lblPhi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPhi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPhi.Location = New System.Drawing.Point(105, 13)
        Me.lblPhi.Name = "lblPhi"
        Me.lblPhi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPhi.Size = New System.Drawing.Size(20, 19)
        Me.lblPhi.TabIndex = 3
        Me.lblPhi.Text = "Phi (LRFD)"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(85, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Tension (D2-1)"
        '
        'frmAISC360_phi_omega
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(350, 218)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtOmega_v)
        Me.Controls.Add(Me.txtPhi_v)
        Me.Controls.Add(Me.txtOmega_b)
        Me.Controls.Add(Me.txtPhi_b)
        Me.Controls.Add(Me.txtOmega_c)
        Me.Controls.Add(Me.txtPhi_c)
        Me.Controls.Add(Me.txtOmega_t)
        Me.Controls.Add(Me.txtPhi_t)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.lblnotes)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblOmega)
        Me.Controls.Add(Me.lblPhi)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmAISC360_phi_omega"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "AISC 360 phi and Omega factors"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
End Namespace
