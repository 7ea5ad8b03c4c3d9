<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDefinitions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtDefinitions = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtDefinitions
        '
        Me.txtDefinitions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDefinitions.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtDefinitions.Multiline = True
        Me.txtDefinitions.Name = "txtDefinitions"
        Me.txtDefinitions.ReadOnly = True
        Me.txtDefinitions.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDefinitions.TabIndex = 0
        Me.txtDefinitions.WordWrap = False
        '
        'frmDefinitions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.Controls.Add(Me.txtDefinitions)
        Me.Name = "frmDefinitions"
        Me.Text = "Definitions - crane runway beam to BS EN 1993-6"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDefinitions As System.Windows.Forms.TextBox
End Class
