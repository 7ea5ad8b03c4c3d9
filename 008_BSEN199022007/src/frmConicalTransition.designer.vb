<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConicalTransition
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConicalTransition))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._txtIn_8 = New System.Windows.Forms.TextBox()
        Me._txtIn_7 = New System.Windows.Forms.TextBox()
        Me._txtIn_6 = New System.Windows.Forms.TextBox()
        Me._txtIn_5 = New System.Windows.Forms.TextBox()
        Me._txtIn_4 = New System.Windows.Forms.TextBox()
        Me._txtIn_3 = New System.Windows.Forms.TextBox()
        Me._txtIn_2 = New System.Windows.Forms.TextBox()
        Me._txtIn_1 = New System.Windows.Forms.TextBox()
        Me._txtIn_0 = New System.Windows.Forms.TextBox()
        Me._lblGeneral_7 = New System.Windows.Forms.Label()
        Me._lblGeneral_6 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me._lblGeneral_5 = New System.Windows.Forms.Label()
        Me._lblGeneral_4 = New System.Windows.Forms.Label()
        Me._lblGeneral_3 = New System.Windows.Forms.Label()
        Me._lblGeneral_2 = New System.Windows.Forms.Label()
        Me._lblGeneral_1 = New System.Windows.Forms.Label()
        Me._lblGeneral_0 = New System.Windows.Forms.Label()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_txtIn_8
        '
        Me._txtIn_8.AcceptsReturn = True
        Me._txtIn_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtIn_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIn_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIn_8.Location = New System.Drawing.Point(120, 75)
        Me._txtIn_8.MaxLength = 0
        Me._txtIn_8.Name = "_txtIn_8"
        Me._txtIn_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIn_8.Size = New System.Drawing.Size(69, 18)
        Me._txtIn_8.TabIndex = 14
        '
        '_txtIn_7
        '
        Me._txtIn_7.AcceptsReturn = True
        Me._txtIn_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtIn_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIn_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIn_7.Location = New System.Drawing.Point(120, 94)
        Me._txtIn_7.MaxLength = 0
        Me._txtIn_7.Name = "_txtIn_7"
        Me._txtIn_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIn_7.Size = New System.Drawing.Size(69, 18)
        Me._txtIn_7.TabIndex = 13
        '
        '_txtIn_6
        '
        Me._txtIn_6.AcceptsReturn = True
        Me._txtIn_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtIn_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIn_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIn_6.Location = New System.Drawing.Point(120, 112)
        Me._txtIn_6.MaxLength = 0
        Me._txtIn_6.Name = "_txtIn_6"
        Me._txtIn_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIn_6.Size = New System.Drawing.Size(69, 18)
        Me._txtIn_6.TabIndex = 12
        '
        '_txtIn_5
        '
        Me._txtIn_5.AcceptsReturn = True
        Me._txtIn_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtIn_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIn_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIn_5.Location = New System.Drawing.Point(254, 49)
        Me._txtIn_5.MaxLength = 0
        Me._txtIn_5.Name = "_txtIn_5"
        Me._txtIn_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIn_5.Size = New System.Drawing.Size(69, 18)
        Me._txtIn_5.TabIndex = 11
        '
        '_txtIn_4
        '
        Me._txtIn_4.AcceptsReturn = True
        Me._txtIn_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtIn_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIn_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIn_4.Location = New System.Drawing.Point(187, 49)
        Me._txtIn_4.MaxLength = 0
        Me._txtIn_4.Name = "_txtIn_4"
        Me._txtIn_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIn_4.Size = New System.Drawing.Size(69, 18)
        Me._txtIn_4.TabIndex = 9
        '
        '_txtIn_3
        '
        Me._txtIn_3.AcceptsReturn = True
        Me._txtIn_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtIn_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIn_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIn_3.Location = New System.Drawing.Point(120, 49)
        Me._txtIn_3.MaxLength = 0
        Me._txtIn_3.Name = "_txtIn_3"
        Me._txtIn_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIn_3.Size = New System.Drawing.Size(69, 18)
        Me._txtIn_3.TabIndex = 7
        '
        '_txtIn_2
        '
        Me._txtIn_2.AcceptsReturn = True
        Me._txtIn_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtIn_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIn_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIn_2.Location = New System.Drawing.Point(254, 30)
        Me._txtIn_2.MaxLength = 0
        Me._txtIn_2.Name = "_txtIn_2"
        Me._txtIn_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIn_2.Size = New System.Drawing.Size(69, 18)
        Me._txtIn_2.TabIndex = 5
        '
        '_txtIn_1
        '
        Me._txtIn_1.AcceptsReturn = True
        Me._txtIn_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtIn_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIn_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIn_1.Location = New System.Drawing.Point(187, 30)
        Me._txtIn_1.MaxLength = 0
        Me._txtIn_1.Name = "_txtIn_1"
        Me._txtIn_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIn_1.Size = New System.Drawing.Size(69, 18)
        Me._txtIn_1.TabIndex = 3
        '
        '_txtIn_0
        '
        Me._txtIn_0.AcceptsReturn = True
        Me._txtIn_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtIn_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtIn_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtIn_0.Location = New System.Drawing.Point(120, 30)
        Me._txtIn_0.MaxLength = 0
        Me._txtIn_0.Name = "_txtIn_0"
        Me._txtIn_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtIn_0.Size = New System.Drawing.Size(69, 18)
        Me._txtIn_0.TabIndex = 1
        '
        '_lblGeneral_7
        '
        Me._lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblGeneral_7.Location = New System.Drawing.Point(4, 112)
        Me._lblGeneral_7.Name = "_lblGeneral_7"
        Me._lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_7.Size = New System.Drawing.Size(117, 16)
        Me._lblGeneral_7.TabIndex = 16
        Me._lblGeneral_7.Text = "Cone             Fy (MPa)"
        '
        '_lblGeneral_6
        '
        Me._lblGeneral_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblGeneral_6.Location = New System.Drawing.Point(4, 94)
        Me._lblGeneral_6.Name = "_lblGeneral_6"
        Me._lblGeneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_6.Size = New System.Drawing.Size(117, 16)
        Me._lblGeneral_6.TabIndex = 15
        Me._lblGeneral_6.Text = "Cone              tc (mm)"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(467, 12)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(188, 315)
        Me.Image1.TabIndex = 17
        Me.Image1.TabStop = False
        '
        '_lblGeneral_5
        '
        Me._lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblGeneral_5.Location = New System.Drawing.Point(4, 75)
        Me._lblGeneral_5.Name = "_lblGeneral_5"
        Me._lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_5.Size = New System.Drawing.Size(117, 16)
        Me._lblGeneral_5.TabIndex = 10
        Me._lblGeneral_5.Text = "Cone angle    alpha (deg)"
        '
        '_lblGeneral_4
        '
        Me._lblGeneral_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblGeneral_4.Location = New System.Drawing.Point(49, 49)
        Me._lblGeneral_4.Name = "_lblGeneral_4"
        Me._lblGeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_4.Size = New System.Drawing.Size(69, 16)
        Me._lblGeneral_4.TabIndex = 8
        Me._lblGeneral_4.Text = "Large end (2)"
        '
        '_lblGeneral_3
        '
        Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblGeneral_3.Location = New System.Drawing.Point(49, 30)
        Me._lblGeneral_3.Name = "_lblGeneral_3"
        Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_3.Size = New System.Drawing.Size(69, 16)
        Me._lblGeneral_3.TabIndex = 6
        Me._lblGeneral_3.Text = "Small end (1)"
        '
        '_lblGeneral_2
        '
        Me._lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblGeneral_2.Location = New System.Drawing.Point(262, 12)
        Me._lblGeneral_2.Name = "_lblGeneral_2"
        Me._lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_2.Size = New System.Drawing.Size(54, 16)
        Me._lblGeneral_2.TabIndex = 4
        Me._lblGeneral_2.Text = " Fy (MPa)"
        '
        '_lblGeneral_1
        '
        Me._lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblGeneral_1.Location = New System.Drawing.Point(198, 12)
        Me._lblGeneral_1.Name = "_lblGeneral_1"
        Me._lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_1.Size = New System.Drawing.Size(50, 16)
        Me._lblGeneral_1.TabIndex = 2
        Me._lblGeneral_1.Text = "t  (mm)"
        '
        '_lblGeneral_0
        '
        Me._lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblGeneral_0.Location = New System.Drawing.Point(127, 12)
        Me._lblGeneral_0.Name = "_lblGeneral_0"
        Me._lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_0.Size = New System.Drawing.Size(50, 16)
        Me._lblGeneral_0.TabIndex = 0
        Me._lblGeneral_0.Text = "Dia. (mm)"
        '
        'frmConicalTransition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(662, 324)
        Me.Controls.Add(Me._txtIn_8)
        Me.Controls.Add(Me._txtIn_7)
        Me.Controls.Add(Me._txtIn_6)
        Me.Controls.Add(Me._txtIn_5)
        Me.Controls.Add(Me._txtIn_4)
        Me.Controls.Add(Me._txtIn_3)
        Me.Controls.Add(Me._txtIn_2)
        Me.Controls.Add(Me._txtIn_1)
        Me.Controls.Add(Me._txtIn_0)
        Me.Controls.Add(Me._lblGeneral_7)
        Me.Controls.Add(Me._lblGeneral_6)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me._lblGeneral_5)
        Me.Controls.Add(Me._lblGeneral_4)
        Me.Controls.Add(Me._lblGeneral_3)
        Me.Controls.Add(Me._lblGeneral_2)
        Me.Controls.Add(Me._lblGeneral_1)
        Me.Controls.Add(Me._lblGeneral_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmConicalTransition"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "6.5 Strength of conical transitions"
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents _txtIn_8 As TextBox
    Public WithEvents _txtIn_7 As TextBox
    Public WithEvents _txtIn_6 As TextBox
    Public WithEvents _txtIn_5 As TextBox
    Public WithEvents _txtIn_4 As TextBox
    Public WithEvents _txtIn_3 As TextBox
    Public WithEvents _txtIn_2 As TextBox
    Public WithEvents _txtIn_1 As TextBox
    Public WithEvents _txtIn_0 As TextBox
    Public WithEvents _lblGeneral_7 As Label
    Public WithEvents _lblGeneral_6 As Label
    Public WithEvents Image1 As PictureBox
    Public WithEvents _lblGeneral_5 As Label
    Public WithEvents _lblGeneral_4 As Label
    Public WithEvents _lblGeneral_3 As Label
    Public WithEvents _lblGeneral_2 As Label
    Public WithEvents _lblGeneral_1 As Label
    Public WithEvents _lblGeneral_0 As Label
End Class
