<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_deflections
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents _mnuDone_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_deflections))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me._mnuDone_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.grdDeflections = New System.Windows.Forms.DataGridView
		Me.MainMenu1.SuspendLayout()
		CType(Me.grdDeflections, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuDone_0})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(279, 24)
		Me.MainMenu1.TabIndex = 1
		Me._mnuDone_0.Name = "_mnuDone_0"
		Me._mnuDone_0.Size = New System.Drawing.Size(47, 20)
		Me._mnuDone_0.Text = "Done"
		Me.grdDeflections.AllowUserToAddRows = False
		Me.grdDeflections.AllowUserToDeleteRows = False
		Me.grdDeflections.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.grdDeflections.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grdDeflections.Location = New System.Drawing.Point(0, 24)
		Me.grdDeflections.Name = "grdDeflections"
		Me.grdDeflections.ReadOnly = True
		Me.grdDeflections.Size = New System.Drawing.Size(279, 360)
		Me.grdDeflections.TabIndex = 2
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(279, 384)
		Me.Controls.Add(Me.grdDeflections)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(229, 103)
		Me.Name = "frm_deflections"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Deflections"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		CType(Me.grdDeflections, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents grdDeflections As System.Windows.Forms.DataGridView
#End Region 
End Class
