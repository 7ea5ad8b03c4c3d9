<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApiPunchWSD_3_2000
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblJoint = New System.Windows.Forms.Label()
        Me.lblTnCaption = New System.Windows.Forms.Label()
        Me.txtTn = New System.Windows.Forms.TextBox()
        Me.lblLcCaption = New System.Windows.Forms.Label()
        Me.txtLc = New System.Windows.Forms.TextBox()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.lblIR = New System.Windows.Forms.Label()
        Me.lblPass_Fail = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblJoint
        '
        Me.lblJoint.Location = New System.Drawing.Point(10, 10)
        Me.lblJoint.Name = "lblJoint"
        Me.lblJoint.Size = New System.Drawing.Size(470, 70)
        '
        'lblTnCaption
        '
        Me.lblTnCaption.Location = New System.Drawing.Point(10, 90)
        Me.lblTnCaption.Name = "lblTnCaption"
        Me.lblTnCaption.Size = New System.Drawing.Size(300, 20)
        Me.lblTnCaption.Text = "Tn  nominal chord thickness (away from the can)"
        '
        'txtTn
        '
        Me.txtTn.Location = New System.Drawing.Point(320, 88)
        Me.txtTn.Name = "txtTn"
        Me.txtTn.Size = New System.Drawing.Size(80, 20)
        Me.txtTn.TabIndex = 0
        '
        'lblLcCaption
        '
        Me.lblLcCaption.Location = New System.Drawing.Point(10, 116)
        Me.lblLcCaption.Name = "lblLcCaption"
        Me.lblLcCaption.Size = New System.Drawing.Size(300, 20)
        Me.lblLcCaption.Text = "Lc  length of the chord can"
        '
        'txtLc
        '
        Me.txtLc.Location = New System.Drawing.Point(320, 114)
        Me.txtLc.Name = "txtLc"
        Me.txtLc.Size = New System.Drawing.Size(80, 20)
        Me.txtLc.TabIndex = 1
        '
        'lblResults
        '
        Me.lblResults.Location = New System.Drawing.Point(10, 145)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(470, 70)
        '
        'lblIR
        '
        Me.lblIR.Location = New System.Drawing.Point(10, 220)
        Me.lblIR.Name = "lblIR"
        Me.lblIR.Size = New System.Drawing.Size(300, 20)
        '
        'lblPass_Fail
        '
        Me.lblPass_Fail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPass_Fail.Location = New System.Drawing.Point(320, 220)
        Me.lblPass_Fail.Name = "lblPass_Fail"
        Me.lblPass_Fail.Size = New System.Drawing.Size(20, 20)
        Me.lblPass_Fail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '
        '
        '
        '
        '
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(345, 255)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(136, 25)
        Me.Command1.TabIndex = 2
        Me.Command1.Text = "Return to main screen"
        '
        'frmApiPunchWSD_3_2000
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(494, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblJoint)
        Me.Controls.Add(Me.lblTnCaption)
        Me.Controls.Add(Me.txtTn)
        Me.Controls.Add(Me.lblLcCaption)
        Me.Controls.Add(Me.txtLc)
        Me.Controls.Add(Me.lblResults)
        Me.Controls.Add(Me.lblIR)
        Me.Controls.Add(Me.lblPass_Fail)
        Me.Controls.Add(Me.Command1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmApiPunchWSD_3_2000"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "API punch - X joints, load transfer across the chord"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblJoint As System.Windows.Forms.Label
    Friend WithEvents lblTnCaption As System.Windows.Forms.Label
    Friend WithEvents txtTn As System.Windows.Forms.TextBox
    Friend WithEvents lblLcCaption As System.Windows.Forms.Label
    Friend WithEvents txtLc As System.Windows.Forms.TextBox
    Friend WithEvents lblResults As System.Windows.Forms.Label
    Friend WithEvents lblIR As System.Windows.Forms.Label
    Friend WithEvents lblPass_Fail As System.Windows.Forms.Label
    Public WithEvents Command1 As System.Windows.Forms.Button
End Class
