<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetOmega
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.lblMoment_0 = New System.Windows.Forms.Label()
        Me.lblMoment_1 = New System.Windows.Forms.Label()
        Me.lblMoment_2 = New System.Windows.Forms.Label()
        Me.lblMoment_3 = New System.Windows.Forms.Label()
        Me.txtMmax = New System.Windows.Forms.TextBox()
        Me.txtMa = New System.Windows.Forms.TextBox()
        Me.txtMb = New System.Windows.Forms.TextBox()
        Me.txtMc = New System.Windows.Forms.TextBox()
        Me.chkNoEndSupport = New System.Windows.Forms.CheckBox()
        Me.lblOmega2 = New System.Windows.Forms.Label()
        Me.lblError = New System.Windows.Forms.Label()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblHelp
        '
        Me.lblHelp.Location = New System.Drawing.Point(12, 9)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(400, 48)
        Me.lblHelp.Text = "ω2 = 4 Mmax / √(Mmax² + 4 Ma² + 7 Mb² + 4 Mc²) ≤ 2.5" & vbCrLf & _
            "Mmax: largest moment in the unbraced length; Ma, Mb, Mc: moments at its quarter, centre and three-quarter points (absolute values, any one unit)."
        '
        'lblMoment_0
        '
        Me.lblMoment_0.Location = New System.Drawing.Point(12, 66)
        Me.lblMoment_0.Name = "lblMoment_0"
        Me.lblMoment_0.Size = New System.Drawing.Size(200, 20)
        Me.lblMoment_0.Text = "Mmax (largest moment)"
        '
        'lblMoment_1
        '
        Me.lblMoment_1.Location = New System.Drawing.Point(12, 92)
        Me.lblMoment_1.Name = "lblMoment_1"
        Me.lblMoment_1.Size = New System.Drawing.Size(200, 20)
        Me.lblMoment_1.Text = "Ma (quarter point)"
        '
        'lblMoment_2
        '
        Me.lblMoment_2.Location = New System.Drawing.Point(12, 118)
        Me.lblMoment_2.Name = "lblMoment_2"
        Me.lblMoment_2.Size = New System.Drawing.Size(200, 20)
        Me.lblMoment_2.Text = "Mb (centre)"
        '
        'lblMoment_3
        '
        Me.lblMoment_3.Location = New System.Drawing.Point(12, 144)
        Me.lblMoment_3.Name = "lblMoment_3"
        Me.lblMoment_3.Size = New System.Drawing.Size(200, 20)
        Me.lblMoment_3.Text = "Mc (three-quarter point)"
        '
        'txtMmax
        '
        Me.txtMmax.Location = New System.Drawing.Point(220, 63)
        Me.txtMmax.Name = "txtMmax"
        Me.txtMmax.Size = New System.Drawing.Size(90, 20)
        Me.txtMmax.TabIndex = 0
        '
        'txtMa
        '
        Me.txtMa.Location = New System.Drawing.Point(220, 89)
        Me.txtMa.Name = "txtMa"
        Me.txtMa.Size = New System.Drawing.Size(90, 20)
        Me.txtMa.TabIndex = 1
        '
        'txtMb
        '
        Me.txtMb.Location = New System.Drawing.Point(220, 115)
        Me.txtMb.Name = "txtMb"
        Me.txtMb.Size = New System.Drawing.Size(90, 20)
        Me.txtMb.TabIndex = 2
        '
        'txtMc
        '
        Me.txtMc.Location = New System.Drawing.Point(220, 141)
        Me.txtMc.Name = "txtMc"
        Me.txtMc.Size = New System.Drawing.Size(90, 20)
        Me.txtMc.TabIndex = 3
        '
        'chkNoEndSupport
        '
        Me.chkNoEndSupport.Location = New System.Drawing.Point(12, 170)
        Me.chkNoEndSupport.Name = "chkNoEndSupport"
        Me.chkNoEndSupport.Size = New System.Drawing.Size(400, 36)
        Me.chkNoEndSupport.TabIndex = 4
        Me.chkNoEndSupport.Text = "No effective lateral support for either flange at one end of the unsupported length (ω2 = 1.0)"
        '
        'lblOmega2
        '
        Me.lblOmega2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblOmega2.Location = New System.Drawing.Point(12, 212)
        Me.lblOmega2.Name = "lblOmega2"
        Me.lblOmega2.Size = New System.Drawing.Size(400, 22)
        Me.lblOmega2.Text = "ω2 ="
        '
        'lblError
        '
        Me.lblError.ForeColor = System.Drawing.Color.Red
        Me.lblError.Location = New System.Drawing.Point(12, 236)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(400, 20)
        '
        'cmdCalculate
        '
        Me.cmdCalculate.Location = New System.Drawing.Point(12, 262)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.Size = New System.Drawing.Size(90, 26)
        Me.cmdCalculate.TabIndex = 5
        Me.cmdCalculate.Text = "Calculate"
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(114, 262)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(90, 26)
        Me.cmdApply.TabIndex = 6
        Me.cmdApply.Text = "Apply"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(216, 262)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(90, 26)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        '
        'frmGetOmega
        '
        Me.AcceptButton = Me.cmdCalculate
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(424, 300)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.lblMoment_0)
        Me.Controls.Add(Me.lblMoment_1)
        Me.Controls.Add(Me.lblMoment_2)
        Me.Controls.Add(Me.lblMoment_3)
        Me.Controls.Add(Me.txtMmax)
        Me.Controls.Add(Me.txtMa)
        Me.Controls.Add(Me.txtMb)
        Me.Controls.Add(Me.txtMc)
        Me.Controls.Add(Me.chkNoEndSupport)
        Me.Controls.Add(Me.lblOmega2)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.cmdCalculate)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGetOmega"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ω2 - CSA S16-09 Clause 13.6(a)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents lblMoment_0 As System.Windows.Forms.Label
    Friend WithEvents lblMoment_1 As System.Windows.Forms.Label
    Friend WithEvents lblMoment_2 As System.Windows.Forms.Label
    Friend WithEvents lblMoment_3 As System.Windows.Forms.Label
    Friend WithEvents txtMmax As System.Windows.Forms.TextBox
    Friend WithEvents txtMa As System.Windows.Forms.TextBox
    Friend WithEvents txtMb As System.Windows.Forms.TextBox
    Friend WithEvents txtMc As System.Windows.Forms.TextBox
    Friend WithEvents chkNoEndSupport As System.Windows.Forms.CheckBox
    Friend WithEvents lblOmega2 As System.Windows.Forms.Label
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
