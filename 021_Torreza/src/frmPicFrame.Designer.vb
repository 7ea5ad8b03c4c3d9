<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPicFrame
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

    Public ToolTip1 As ToolTip
    Public WithEvents chkLoad_2 As System.Windows.Forms.CheckBox
    Public WithEvents chkLoad_1 As System.Windows.Forms.CheckBox
    Public WithEvents cmdPlotLoads As System.Windows.Forms.Button
    Public WithEvents chkLoad_0 As System.Windows.Forms.CheckBox
    Public WithEvents fraLoads As System.Windows.Forms.GroupBox
    Public WithEvents Timer0 As System.Windows.Forms.Timer
    Public WithEvents cmdDone As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_5 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_4 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_3 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_2 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_1 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_0 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_6 As System.Windows.Forms.Button
    Public WithEvents picFrame As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPicFrame))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraLoads = New System.Windows.Forms.GroupBox()
        Me.chkLoad_2 = New System.Windows.Forms.CheckBox()
        Me.chkLoad_1 = New System.Windows.Forms.CheckBox()
        Me.cmdPlotLoads = New System.Windows.Forms.Button()
        Me.chkLoad_0 = New System.Windows.Forms.CheckBox()
        Me.Timer0 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.cmd_zoom_5 = New System.Windows.Forms.Button()
        Me.cmd_zoom_4 = New System.Windows.Forms.Button()
        Me.cmd_zoom_3 = New System.Windows.Forms.Button()
        Me.cmd_zoom_2 = New System.Windows.Forms.Button()
        Me.cmd_zoom_1 = New System.Windows.Forms.Button()
        Me.cmd_zoom_0 = New System.Windows.Forms.Button()
        Me.cmd_zoom_6 = New System.Windows.Forms.Button()
        Me.picFrame = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkFrame_2 = New System.Windows.Forms.CheckBox()
        Me.chkFrame_1 = New System.Windows.Forms.CheckBox()
        Me.chkFrame_0 = New System.Windows.Forms.CheckBox()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblY = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyPlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fraLoads.SuspendLayout()
        CType(Me.picFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraLoads
        '
        Me.fraLoads.BackColor = System.Drawing.SystemColors.Control
        Me.fraLoads.Controls.Add(Me.chkLoad_2)
        Me.fraLoads.Controls.Add(Me.chkLoad_1)
        Me.fraLoads.Controls.Add(Me.cmdPlotLoads)
        Me.fraLoads.Controls.Add(Me.chkLoad_0)
        Me.fraLoads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraLoads.Location = New System.Drawing.Point(5, 248)
        Me.fraLoads.Name = "fraLoads"
        Me.fraLoads.Padding = New System.Windows.Forms.Padding(0)
        Me.fraLoads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraLoads.Size = New System.Drawing.Size(80, 106)
        Me.fraLoads.TabIndex = 14
        Me.fraLoads.TabStop = False
        Me.fraLoads.Text = "Loads"
        '
        'chkLoad_2
        '
        Me.chkLoad_2.BackColor = System.Drawing.SystemColors.Control
        Me.chkLoad_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLoad_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLoad_2.Location = New System.Drawing.Point(6, 56)
        Me.chkLoad_2.Name = "chkLoad_2"
        Me.chkLoad_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLoad_2.Size = New System.Drawing.Size(70, 18)
        Me.chkLoad_2.TabIndex = 18
        Me.chkLoad_2.Text = "Member"
        Me.chkLoad_2.UseVisualStyleBackColor = False
        '
        'chkLoad_1
        '
        Me.chkLoad_1.BackColor = System.Drawing.SystemColors.Control
        Me.chkLoad_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLoad_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLoad_1.Location = New System.Drawing.Point(6, 36)
        Me.chkLoad_1.Name = "chkLoad_1"
        Me.chkLoad_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLoad_1.Size = New System.Drawing.Size(68, 18)
        Me.chkLoad_1.TabIndex = 17
        Me.chkLoad_1.Text = "Nodal"
        Me.chkLoad_1.UseVisualStyleBackColor = False
        '
        'cmdPlotLoads
        '
        Me.cmdPlotLoads.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlotLoads.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlotLoads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlotLoads.Location = New System.Drawing.Point(7, 77)
        Me.cmdPlotLoads.Name = "cmdPlotLoads"
        Me.cmdPlotLoads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlotLoads.Size = New System.Drawing.Size(57, 23)
        Me.cmdPlotLoads.TabIndex = 16
        Me.cmdPlotLoads.Text = "Refresh"
        Me.cmdPlotLoads.UseVisualStyleBackColor = False
        '
        'chkLoad_0
        '
        Me.chkLoad_0.BackColor = System.Drawing.SystemColors.Control
        Me.chkLoad_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLoad_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLoad_0.Location = New System.Drawing.Point(6, 16)
        Me.chkLoad_0.Name = "chkLoad_0"
        Me.chkLoad_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLoad_0.Size = New System.Drawing.Size(67, 18)
        Me.chkLoad_0.TabIndex = 15
        Me.chkLoad_0.Text = "Values"
        Me.chkLoad_0.UseVisualStyleBackColor = False
        '
        'cmdDone
        '
        Me.cmdDone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDone.Location = New System.Drawing.Point(5, 370)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDone.Size = New System.Drawing.Size(80, 23)
        Me.cmdDone.TabIndex = 13
        Me.cmdDone.Text = "Done"
        Me.cmdDone.UseVisualStyleBackColor = False
        '
        'cmd_zoom_5
        '
        Me.cmd_zoom_5.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_5.Image = CType(resources.GetObject("cmd_zoom_5.Image"), System.Drawing.Image)
        Me.cmd_zoom_5.Location = New System.Drawing.Point(12, 100)
        Me.cmd_zoom_5.Name = "cmd_zoom_5"
        Me.cmd_zoom_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_5.Size = New System.Drawing.Size(61, 20)
        Me.cmd_zoom_5.TabIndex = 7
        Me.cmd_zoom_5.UseVisualStyleBackColor = False
        '
        'cmd_zoom_4
        '
        Me.cmd_zoom_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_4.Image = CType(resources.GetObject("cmd_zoom_4.Image"), System.Drawing.Image)
        Me.cmd_zoom_4.Location = New System.Drawing.Point(12, 44)
        Me.cmd_zoom_4.Name = "cmd_zoom_4"
        Me.cmd_zoom_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_4.Size = New System.Drawing.Size(61, 20)
        Me.cmd_zoom_4.TabIndex = 6
        Me.cmd_zoom_4.UseVisualStyleBackColor = False
        '
        'cmd_zoom_3
        '
        Me.cmd_zoom_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_zoom_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_3.Image = CType(resources.GetObject("cmd_zoom_3.Image"), System.Drawing.Image)
        Me.cmd_zoom_3.Location = New System.Drawing.Point(44, 67)
        Me.cmd_zoom_3.Name = "cmd_zoom_3"
        Me.cmd_zoom_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_3.Size = New System.Drawing.Size(29, 30)
        Me.cmd_zoom_3.TabIndex = 5
        Me.cmd_zoom_3.Text = ">"
        Me.cmd_zoom_3.UseVisualStyleBackColor = False
        '
        'cmd_zoom_2
        '
        Me.cmd_zoom_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_zoom_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_2.Image = CType(resources.GetObject("cmd_zoom_2.Image"), System.Drawing.Image)
        Me.cmd_zoom_2.Location = New System.Drawing.Point(12, 67)
        Me.cmd_zoom_2.Name = "cmd_zoom_2"
        Me.cmd_zoom_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_2.Size = New System.Drawing.Size(28, 30)
        Me.cmd_zoom_2.TabIndex = 4
        Me.cmd_zoom_2.Text = "<"
        Me.cmd_zoom_2.UseVisualStyleBackColor = False
        '
        'cmd_zoom_1
        '
        Me.cmd_zoom_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_zoom_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_1.Image = CType(resources.GetObject("cmd_zoom_1.Image"), System.Drawing.Image)
        Me.cmd_zoom_1.Location = New System.Drawing.Point(43, 16)
        Me.cmd_zoom_1.Name = "cmd_zoom_1"
        Me.cmd_zoom_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_1.Size = New System.Drawing.Size(22, 22)
        Me.cmd_zoom_1.TabIndex = 3
        Me.cmd_zoom_1.Text = "-"
        Me.cmd_zoom_1.UseVisualStyleBackColor = False
        '
        'cmd_zoom_0
        '
        Me.cmd_zoom_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_zoom_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_0.Image = CType(resources.GetObject("cmd_zoom_0.Image"), System.Drawing.Image)
        Me.cmd_zoom_0.Location = New System.Drawing.Point(19, 16)
        Me.cmd_zoom_0.Name = "cmd_zoom_0"
        Me.cmd_zoom_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_0.Size = New System.Drawing.Size(22, 22)
        Me.cmd_zoom_0.TabIndex = 2
        Me.cmd_zoom_0.Text = "+"
        Me.cmd_zoom_0.UseVisualStyleBackColor = False
        '
        'cmd_zoom_6
        '
        Me.cmd_zoom_6.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_6.Location = New System.Drawing.Point(12, 127)
        Me.cmd_zoom_6.Name = "cmd_zoom_6"
        Me.cmd_zoom_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_6.Size = New System.Drawing.Size(61, 21)
        Me.cmd_zoom_6.TabIndex = 1
        Me.cmd_zoom_6.Text = "Reset"
        Me.cmd_zoom_6.UseVisualStyleBackColor = False
        '
        'picFrame
        '
        Me.picFrame.BackColor = System.Drawing.Color.White
        Me.picFrame.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFrame.Cursor = System.Windows.Forms.Cursors.Default
        Me.picFrame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picFrame.Location = New System.Drawing.Point(92, 1)
        Me.picFrame.Name = "picFrame"
        Me.picFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picFrame.Size = New System.Drawing.Size(505, 482)
        Me.picFrame.TabIndex = 0
        Me.picFrame.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkFrame_2)
        Me.GroupBox1.Controls.Add(Me.chkFrame_1)
        Me.GroupBox1.Controls.Add(Me.chkFrame_0)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 165)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(80, 77)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Display"
        '
        'chkFrame_2
        '
        Me.chkFrame_2.BackColor = System.Drawing.SystemColors.Control
        Me.chkFrame_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFrame_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFrame_2.Location = New System.Drawing.Point(6, 56)
        Me.chkFrame_2.Name = "chkFrame_2"
        Me.chkFrame_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFrame_2.Size = New System.Drawing.Size(70, 18)
        Me.chkFrame_2.TabIndex = 15
        Me.chkFrame_2.Text = "Supports"
        Me.chkFrame_2.UseVisualStyleBackColor = False
        '
        'chkFrame_1
        '
        Me.chkFrame_1.BackColor = System.Drawing.SystemColors.Control
        Me.chkFrame_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFrame_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFrame_1.Location = New System.Drawing.Point(6, 37)
        Me.chkFrame_1.Name = "chkFrame_1"
        Me.chkFrame_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFrame_1.Size = New System.Drawing.Size(65, 17)
        Me.chkFrame_1.TabIndex = 14
        Me.chkFrame_1.Text = "Members"
        Me.chkFrame_1.UseVisualStyleBackColor = False
        '
        'chkFrame_0
        '
        Me.chkFrame_0.BackColor = System.Drawing.SystemColors.Control
        Me.chkFrame_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFrame_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFrame_0.Location = New System.Drawing.Point(6, 17)
        Me.chkFrame_0.Name = "chkFrame_0"
        Me.chkFrame_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFrame_0.Size = New System.Drawing.Size(62, 17)
        Me.chkFrame_0.TabIndex = 13
        Me.chkFrame_0.Text = "Nodes"
        Me.chkFrame_0.UseVisualStyleBackColor = False
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Location = New System.Drawing.Point(9, 408)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(0, 13)
        Me.lblX.TabIndex = 16
        '
        'lblY
        '
        Me.lblY.AutoSize = True
        Me.lblY.Location = New System.Drawing.Point(8, 435)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(0, 13)
        Me.lblY.TabIndex = 17
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyPlotToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(127, 26)
        '
        'CopyPlotToolStripMenuItem
        '
        Me.CopyPlotToolStripMenuItem.Name = "CopyPlotToolStripMenuItem"
        Me.CopyPlotToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.CopyPlotToolStripMenuItem.Text = "Copy plot"
        '
        'frmPicFrame
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(602, 495)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.fraLoads)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.cmd_zoom_5)
        Me.Controls.Add(Me.cmd_zoom_4)
        Me.Controls.Add(Me.cmd_zoom_3)
        Me.Controls.Add(Me.cmd_zoom_2)
        Me.Controls.Add(Me.cmd_zoom_1)
        Me.Controls.Add(Me.cmd_zoom_0)
        Me.Controls.Add(Me.cmd_zoom_6)
        Me.Controls.Add(Me.picFrame)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(185, 86)
        Me.MinimizeBox = False
        Me.Name = "frmPicFrame"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Structure"
        Me.fraLoads.ResumeLayout(False)
        CType(Me.picFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents chkFrame_2 As System.Windows.Forms.CheckBox
    Public WithEvents chkFrame_1 As System.Windows.Forms.CheckBox
    Public WithEvents chkFrame_0 As System.Windows.Forms.CheckBox
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyPlotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
