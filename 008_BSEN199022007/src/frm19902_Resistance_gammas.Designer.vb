<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm19902_Resistance_gammas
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm19902_Resistance_gammas))
    Me.cmdApply = New System.Windows.Forms.Button()
    Me.cmdCancel = New System.Windows.Forms.Button()
    Me.lblHeading = New System.Windows.Forms.Label()
    Me.btnReset = New System.Windows.Forms.Button()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.txtRb = New System.Windows.Forms.TextBox()
    Me.lblRb = New System.Windows.Forms.Label()
    Me.lblRv = New System.Windows.Forms.Label()
    Me.txtRc = New System.Windows.Forms.TextBox()
    Me.txtRv = New System.Windows.Forms.TextBox()
    Me.lblRc = New System.Windows.Forms.Label()
    Me.lblRh = New System.Windows.Forms.Label()
    Me.lblRt = New System.Windows.Forms.Label()
    Me.txtRh = New System.Windows.Forms.TextBox()
    Me.txtRt = New System.Windows.Forms.TextBox()
    Me.fraSection13 = New System.Windows.Forms.GroupBox()
    Me.txtGammaRq = New System.Windows.Forms.TextBox()
    Me.lblGammaRq = New System.Windows.Forms.Label()
    Me.lblGammaRj = New System.Windows.Forms.Label()
    Me.txtGammaRj = New System.Windows.Forms.TextBox()
    Me.fraSection14 = New System.Windows.Forms.GroupBox()
    Me.lblMember = New System.Windows.Forms.Label()
    Me.fraSection13.SuspendLayout()
    Me.fraSection14.SuspendLayout()
    Me.SuspendLayout()
    '
    'cmdApply
    '
    Me.cmdApply.Location = New System.Drawing.Point(133, 308)
    Me.cmdApply.Name = "cmdApply"
    Me.cmdApply.Size = New System.Drawing.Size(58, 24)
    Me.cmdApply.TabIndex = 5
    Me.cmdApply.Text = "Apply"
    Me.cmdApply.UseVisualStyleBackColor = True
    '
    'cmdCancel
    '
    Me.cmdCancel.Location = New System.Drawing.Point(15, 308)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(105, 24)
    Me.cmdCancel.TabIndex = 4
    Me.cmdCancel.Text = "Cancel / Done"
    Me.cmdCancel.UseVisualStyleBackColor = True
    '
    'lblHeading
    '
    Me.lblHeading.AutoSize = True
    Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblHeading.Location = New System.Drawing.Point(12, 9)
    Me.lblHeading.Name = "lblHeading"
    Me.lblHeading.Size = New System.Drawing.Size(213, 13)
    Me.lblHeading.TabIndex = 0
    Me.lblHeading.Text = "Set 19902 resistance gamma factors"
    '
    'btnReset
    '
    Me.btnReset.Location = New System.Drawing.Point(15, 278)
    Me.btnReset.Name = "btnReset"
    Me.btnReset.Size = New System.Drawing.Size(176, 24)
    Me.btnReset.TabIndex = 3
    Me.btnReset.Text = "Reset defaults"
    Me.btnReset.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(261, 319)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(117, 13)
    Me.Label1.TabIndex = 7
    Me.Label1.Text = "14 Tubular Joint design"
    Me.Label1.Visible = False
    '
    'txtRb
    '
    Me.txtRb.Location = New System.Drawing.Point(53, 72)
    Me.txtRb.Name = "txtRb"
    Me.txtRb.Size = New System.Drawing.Size(52, 20)
    Me.txtRb.TabIndex = 12
    Me.txtRb.Text = "1.05"
    '
    'lblRb
    '
    Me.lblRb.Location = New System.Drawing.Point(14, 75)
    Me.lblRb.Name = "lblRb"
    Me.lblRb.Size = New System.Drawing.Size(42, 16)
    Me.lblRb.TabIndex = 13
    Me.lblRb.Text = "GRb"
    '
    'lblRv
    '
    Me.lblRv.Location = New System.Drawing.Point(14, 101)
    Me.lblRv.Name = "lblRv"
    Me.lblRv.Size = New System.Drawing.Size(42, 16)
    Me.lblRv.TabIndex = 15
    Me.lblRv.Text = "GRv"
    '
    'txtRc
    '
    Me.txtRc.Location = New System.Drawing.Point(53, 46)
    Me.txtRc.Name = "txtRc"
    Me.txtRc.Size = New System.Drawing.Size(52, 20)
    Me.txtRc.TabIndex = 10
    Me.txtRc.Text = "1.05"
    '
    'txtRv
    '
    Me.txtRv.Location = New System.Drawing.Point(53, 98)
    Me.txtRv.Name = "txtRv"
    Me.txtRv.Size = New System.Drawing.Size(52, 20)
    Me.txtRv.TabIndex = 14
    Me.txtRv.Text = "1.05"
    '
    'lblRc
    '
    Me.lblRc.Location = New System.Drawing.Point(14, 49)
    Me.lblRc.Name = "lblRc"
    Me.lblRc.Size = New System.Drawing.Size(42, 16)
    Me.lblRc.TabIndex = 11
    Me.lblRc.Text = "GRc"
    '
    'lblRh
    '
    Me.lblRh.Location = New System.Drawing.Point(14, 127)
    Me.lblRh.Name = "lblRh"
    Me.lblRh.Size = New System.Drawing.Size(42, 16)
    Me.lblRh.TabIndex = 17
    Me.lblRh.Text = "GRh"
    '
    'lblRt
    '
    Me.lblRt.Location = New System.Drawing.Point(14, 23)
    Me.lblRt.Name = "lblRt"
    Me.lblRt.Size = New System.Drawing.Size(42, 16)
    Me.lblRt.TabIndex = 9
    Me.lblRt.Text = "GRt"
    '
    'txtRh
    '
    Me.txtRh.Location = New System.Drawing.Point(53, 124)
    Me.txtRh.Name = "txtRh"
    Me.txtRh.Size = New System.Drawing.Size(52, 20)
    Me.txtRh.TabIndex = 16
    Me.txtRh.Text = "1.05"
    '
    'txtRt
    '
    Me.txtRt.Location = New System.Drawing.Point(53, 20)
    Me.txtRt.Name = "txtRt"
    Me.txtRt.Size = New System.Drawing.Size(52, 20)
    Me.txtRt.TabIndex = 8
    Me.txtRt.Text = "1.05"
    '
    'fraSection13
    '
    Me.fraSection13.Controls.Add(Me.txtRt)
    Me.fraSection13.Controls.Add(Me.txtRh)
    Me.fraSection13.Controls.Add(Me.lblRt)
    Me.fraSection13.Controls.Add(Me.lblRh)
    Me.fraSection13.Controls.Add(Me.lblRc)
    Me.fraSection13.Controls.Add(Me.txtRv)
    Me.fraSection13.Controls.Add(Me.txtRc)
    Me.fraSection13.Controls.Add(Me.lblRv)
    Me.fraSection13.Controls.Add(Me.lblRb)
    Me.fraSection13.Controls.Add(Me.txtRb)
    Me.fraSection13.Location = New System.Drawing.Point(15, 29)
    Me.fraSection13.Name = "fraSection13"
    Me.fraSection13.Size = New System.Drawing.Size(176, 154)
    Me.fraSection13.TabIndex = 18
    Me.fraSection13.TabStop = False
    Me.fraSection13.Text = "13 Strength of tubular members"
    '
    'txtGammaRq
    '
    Me.txtGammaRq.Location = New System.Drawing.Point(53, 45)
    Me.txtGammaRq.Name = "txtGammaRq"
    Me.txtGammaRq.Size = New System.Drawing.Size(52, 20)
    Me.txtGammaRq.TabIndex = 2
    Me.txtGammaRq.Text = "1.05"
    '
    'lblGammaRq
    '
    Me.lblGammaRq.Location = New System.Drawing.Point(14, 48)
    Me.lblGammaRq.Name = "lblGammaRq"
    Me.lblGammaRq.Size = New System.Drawing.Size(42, 17)
    Me.lblGammaRq.TabIndex = 4
    Me.lblGammaRq.Text = "GRq"
    '
    'lblGammaRj
    '
    Me.lblGammaRj.Location = New System.Drawing.Point(14, 22)
    Me.lblGammaRj.Name = "lblGammaRj"
    Me.lblGammaRj.Size = New System.Drawing.Size(42, 16)
    Me.lblGammaRj.TabIndex = 3
    Me.lblGammaRj.Text = "GRj"
    '
    'txtGammaRj
    '
    Me.txtGammaRj.Location = New System.Drawing.Point(53, 19)
    Me.txtGammaRj.Name = "txtGammaRj"
    Me.txtGammaRj.Size = New System.Drawing.Size(52, 20)
    Me.txtGammaRj.TabIndex = 1
    Me.txtGammaRj.Text = "1.05"
    '
    'fraSection14
    '
    Me.fraSection14.Controls.Add(Me.txtGammaRj)
    Me.fraSection14.Controls.Add(Me.lblGammaRj)
    Me.fraSection14.Controls.Add(Me.lblGammaRq)
    Me.fraSection14.Controls.Add(Me.txtGammaRq)
    Me.fraSection14.Location = New System.Drawing.Point(15, 192)
    Me.fraSection14.Name = "fraSection14"
    Me.fraSection14.Size = New System.Drawing.Size(176, 74)
    Me.fraSection14.TabIndex = 19
    Me.fraSection14.TabStop = False
    Me.fraSection14.Text = "14 Tubular joint design"
    '
    'lblMember
    '
    Me.lblMember.AutoSize = True
    Me.lblMember.Location = New System.Drawing.Point(269, 306)
    Me.lblMember.Name = "lblMember"
    Me.lblMember.Size = New System.Drawing.Size(154, 13)
    Me.lblMember.TabIndex = 6
    Me.lblMember.Text = "13 Strength of tubular members"
    Me.lblMember.Visible = False
    '
    'frm19902_Resistance_gammas
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.AutoSize = True
    Me.ClientSize = New System.Drawing.Size(200, 344)
    Me.Controls.Add(Me.fraSection14)
    Me.Controls.Add(Me.fraSection13)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.lblMember)
    Me.Controls.Add(Me.btnReset)
    Me.Controls.Add(Me.lblHeading)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cmdApply)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frm19902_Resistance_gammas"
    Me.Text = "ISO 19902 - Set resistance factors"
    Me.fraSection13.ResumeLayout(False)
    Me.fraSection13.PerformLayout()
    Me.fraSection14.ResumeLayout(False)
    Me.fraSection14.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents cmdApply As System.Windows.Forms.Button
  Friend WithEvents cmdCancel As System.Windows.Forms.Button
  Friend WithEvents lblHeading As System.Windows.Forms.Label
  Friend WithEvents btnReset As System.Windows.Forms.Button
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents txtRb As System.Windows.Forms.TextBox
  Friend WithEvents lblRb As System.Windows.Forms.Label
  Friend WithEvents lblRv As System.Windows.Forms.Label
  Friend WithEvents txtRc As System.Windows.Forms.TextBox
  Friend WithEvents txtRv As System.Windows.Forms.TextBox
  Friend WithEvents lblRc As System.Windows.Forms.Label
  Friend WithEvents lblRh As System.Windows.Forms.Label
  Friend WithEvents lblRt As System.Windows.Forms.Label
  Friend WithEvents txtRh As System.Windows.Forms.TextBox
  Friend WithEvents txtRt As System.Windows.Forms.TextBox
  Friend WithEvents fraSection13 As System.Windows.Forms.GroupBox
  Friend WithEvents txtGammaRq As System.Windows.Forms.TextBox
  Friend WithEvents lblGammaRq As System.Windows.Forms.Label
  Friend WithEvents lblGammaRj As System.Windows.Forms.Label
  Friend WithEvents txtGammaRj As System.Windows.Forms.TextBox
  Friend WithEvents fraSection14 As System.Windows.Forms.GroupBox
  Friend WithEvents lblMember As System.Windows.Forms.Label
End Class
