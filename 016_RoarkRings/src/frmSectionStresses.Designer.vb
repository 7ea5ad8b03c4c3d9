<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSectionStresses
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
    Public WithEvents mnuDone As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents txtStresses As System.Windows.Forms.TextBox
    Public WithEvents lstSections As System.Windows.Forms.ListBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1_1 As System.Windows.Forms.Label
    Public WithEvents Label1_0 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSectionStresses))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuDone = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtStresses = New System.Windows.Forms.TextBox()
        Me.lstSections = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1_1 = New System.Windows.Forms.Label()
        Me.Label1_0 = New System.Windows.Forms.Label()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDone})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(442, 24)
        Me.MainMenu1.TabIndex = 8
        '
        'mnuDone
        '
        Me.mnuDone.Name = "mnuDone"
        Me.mnuDone.Size = New System.Drawing.Size(47, 20)
        Me.mnuDone.Text = "Done"
        '
        'txtStresses
        '
        Me.txtStresses.AcceptsReturn = True
        Me.txtStresses.BackColor = System.Drawing.SystemColors.Window
        Me.txtStresses.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStresses.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStresses.Location = New System.Drawing.Point(239, 61)
        Me.txtStresses.MaxLength = 0
        Me.txtStresses.Multiline = True
        Me.txtStresses.Name = "txtStresses"
        Me.txtStresses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStresses.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStresses.Size = New System.Drawing.Size(196, 277)
        Me.txtStresses.TabIndex = 2
        '
        'lstSections
        '
        Me.lstSections.BackColor = System.Drawing.SystemColors.Window
        Me.lstSections.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSections.Location = New System.Drawing.Point(12, 61)
        Me.lstSections.Name = "lstSections"
        Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSections.Size = New System.Drawing.Size(210, 277)
        Me.lstSections.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(14, 351)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(203, 28)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Click on an angle data line to see the section stress at that angle."
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(243, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(184, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "mm         MPa         MPa       MPa"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(242, 351)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(188, 28)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Distance is measured from the innermost face of the ring"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(15, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(181, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Deg            kNm         kN           kN"
        '
        'Label1_1
        '
        Me.Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_1.Location = New System.Drawing.Point(243, 28)
        Me.Label1_1.Name = "Label1_1"
        Me.Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1_1.Size = New System.Drawing.Size(177, 16)
        Me.Label1_1.TabIndex = 3
        Me.Label1_1.Text = "Dist      Moment     Axial       Shear"
        '
        'Label1_0
        '
        Me.Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me.Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_0.Location = New System.Drawing.Point(15, 28)
        Me.Label1_0.Name = "Label1_0"
        Me.Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1_0.Size = New System.Drawing.Size(192, 13)
        Me.Label1_0.TabIndex = 1
        Me.Label1_0.Text = "Angle        Moment     Axial     Shear"
        '
        'frmSectionStresses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(442, 388)
        Me.Controls.Add(Me.txtStresses)
        Me.Controls.Add(Me.lstSections)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1_1)
        Me.Controls.Add(Me.Label1_0)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(11, 57)
        Me.Name = "frmSectionStresses"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Section Stresses"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
