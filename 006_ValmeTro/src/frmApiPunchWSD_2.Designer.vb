<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApiPunchWSD_2
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDefinitions = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDefinitions
        '
        Me.lblDefinitions.Location = New System.Drawing.Point(10, 10)
        Me.lblDefinitions.Name = "lblDefinitions"
        Me.lblDefinitions.Size = New System.Drawing.Size(470, 130)
        Me.lblDefinitions.Text = "Overlapped K joint (API RP2A-WSD 4.3.2)" & vbCrLf & vbCrLf & _
            "l1 : length of the through brace's contact with the chord," & vbCrLf & _
            "       measured along the chord" & vbCrLf & _
            "l2 : projected chord length of the overlapping part of the brace" & vbCrLf & vbCrLf & _
            "In plane and out of plane moments are taken as insignificant;" & vbCrLf & _
            "only the brace load perpendicular to the chord is checked (eq 4.3.2-1)."
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(345, 150)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(136, 25)
        Me.Command1.TabIndex = 0
        Me.Command1.Text = "Return to main screen"
        '
        'frmApiPunchWSD_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(494, 185)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblDefinitions)
        Me.Controls.Add(Me.Command1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmApiPunchWSD_2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "API punch - definitions"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDefinitions As System.Windows.Forms.Label
    Public WithEvents Command1 As System.Windows.Forms.Button
End Class
