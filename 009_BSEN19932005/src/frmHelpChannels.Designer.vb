<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelpChannels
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelpChannels))
        Me.lblHelp = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblLambdaLT = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblHelp
        '
        Me.lblHelp.Location = New System.Drawing.Point(21, 20)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(310, 169)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = resources.GetString("lblHelp.Text")
        '
        'Label3
        '
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(93, 264)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 114)
        Me.Label3.TabIndex = 6
        '
        'lblLambdaLT
        '
        Me.lblLambdaLT.Image = CType(resources.GetObject("lblLambdaLT.Image"), System.Drawing.Image)
        Me.lblLambdaLT.Location = New System.Drawing.Point(68, 203)
        Me.lblLambdaLT.Name = "lblLambdaLT"
        Me.lblLambdaLT.Size = New System.Drawing.Size(169, 58)
        Me.lblLambdaLT.TabIndex = 7
        '
        'frmHelpChannels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(343, 387)
        Me.Controls.Add(Me.lblLambdaLT)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblHelp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHelpChannels"
        Me.Text = "Channels"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblLambdaLT As System.Windows.Forms.Label
End Class
