Namespace AISC_360_16_10
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalcCb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalcCb))
        Me.txtMa = New System.Windows.Forms.TextBox()
        Me.txtMb = New System.Windows.Forms.TextBox()
        Me.txtMc = New System.Windows.Forms.TextBox()
        Me.txtMmax = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.lblResult1 = New System.Windows.Forms.Label()
        Me.lblResult2 = New System.Windows.Forms.Label()
        Me.lblResult3 = New System.Windows.Forms.Label()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grpCurvature = New System.Windows.Forms.GroupBox()
        Me.optCurvatureDouble = New System.Windows.Forms.RadioButton()
        Me.optCurvatureSingle = New System.Windows.Forms.RadioButton()
        Me.lblSection = New System.Windows.Forms.Label()
        Me.lbl_Lb = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grpCurvature.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtMa
        '
        Me.txtMa.Location = New System.Drawing.Point(404, 144)
        Me.txtMa.Name = "txtMa"
        Me.txtMa.Size = New System.Drawing.Size(59, 20)
        Me.txtMa.TabIndex = 0
        '
        'txtMb
        '
        Me.txtMb.Location = New System.Drawing.Point(404, 170)
        Me.txtMb.Name = "txtMb"
        Me.txtMb.Size = New System.Drawing.Size(59, 20)
        Me.txtMb.TabIndex = 1
        '
        'txtMc
        '
        Me.txtMc.Location = New System.Drawing.Point(404, 196)
        Me.txtMc.Name = "txtMc"
        Me.txtMc.Size = New System.Drawing.Size(59, 20)
        Me.txtMc.TabIndex = 2
        '
        'txtMmax
        '
        Me.txtMmax.Location = New System.Drawing.Point(404, 222)
        Me.txtMmax.Name = "txtMmax"
        Me.txtMmax.Size = New System.Drawing.Size(59, 20)
        Me.txtMmax.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(356, 147)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "M a 1/4"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(356, 173)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "M b 1/2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(356, 199)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "M c 3/4"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(356, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "M max"
        '
        'cmdCalculate
        '
        Me.cmdCalculate.Location = New System.Drawing.Point(488, 219)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.Size = New System.Drawing.Size(82, 23)
        Me.cmdCalculate.TabIndex = 8
        Me.cmdCalculate.Text = "Calculate"
        Me.cmdCalculate.UseVisualStyleBackColor = True
        '
        'lblResult1
        '
        Me.lblResult1.AutoSize = True
        Me.lblResult1.Location = New System.Drawing.Point(485, 147)
        Me.lblResult1.Name = "lblResult1"
        Me.lblResult1.Size = New System.Drawing.Size(34, 13)
        Me.lblResult1.TabIndex = 9
        Me.lblResult1.Text = "(F1-1)"
        '
        'lblResult2
        '
        Me.lblResult2.AutoSize = True
        Me.lblResult2.Location = New System.Drawing.Point(485, 173)
        Me.lblResult2.Name = "lblResult2"
        Me.lblResult2.Size = New System.Drawing.Size(50, 13)
        Me.lblResult2.TabIndex = 10
        Me.lblResult2.Text = "(C-F1-2b)"
        '
        'lblResult3
        '
        Me.lblResult3.AutoSize = True
        Me.lblResult3.Location = New System.Drawing.Point(485, 196)
        Me.lblResult3.Name = "lblResult3"
        Me.lblResult3.Size = New System.Drawing.Size(44, 13)
        Me.lblResult3.TabIndex = 12
        Me.lblResult3.Text = "(C-F1-3)"
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(23, 13)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(305, 274)
        Me.lblNote.TabIndex = 13
        Me.lblNote.Text = "lblNote"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(360, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(220, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "F1. Transverse loading between brace points"
        '
        'grpCurvature
        '
        Me.grpCurvature.Controls.Add(Me.optCurvatureDouble)
        Me.grpCurvature.Controls.Add(Me.optCurvatureSingle)
        Me.grpCurvature.Location = New System.Drawing.Point(401, 40)
        Me.grpCurvature.Name = "grpCurvature"
        Me.grpCurvature.Size = New System.Drawing.Size(109, 87)
        Me.grpCurvature.TabIndex = 16
        Me.grpCurvature.TabStop = False
        Me.grpCurvature.Text = "Bending curvature (for C-F1-4)  Rm)"
        '
        'optCurvatureDouble
        '
        Me.optCurvatureDouble.Location = New System.Drawing.Point(16, 57)
        Me.optCurvatureDouble.Name = "optCurvatureDouble"
        Me.optCurvatureDouble.Size = New System.Drawing.Size(79, 17)
        Me.optCurvatureDouble.TabIndex = 1
        Me.optCurvatureDouble.Text = "Double"
        Me.optCurvatureDouble.UseVisualStyleBackColor = True
        '
        'optCurvatureSingle
        '
        Me.optCurvatureSingle.Checked = True
        Me.optCurvatureSingle.Location = New System.Drawing.Point(16, 34)
        Me.optCurvatureSingle.Name = "optCurvatureSingle"
        Me.optCurvatureSingle.Size = New System.Drawing.Size(67, 17)
        Me.optCurvatureSingle.TabIndex = 0
        Me.optCurvatureSingle.TabStop = True
        Me.optCurvatureSingle.Text = "Single"
        Me.optCurvatureSingle.UseVisualStyleBackColor = True
        '
        'lblSection
        '
        Me.lblSection.AutoSize = True
        Me.lblSection.Location = New System.Drawing.Point(540, 53)
        Me.lblSection.Name = "lblSection"
        Me.lblSection.Size = New System.Drawing.Size(53, 13)
        Me.lblSection.TabIndex = 17
        Me.lblSection.Text = "lblSection"
        Me.lblSection.Visible = False
        '
        'lbl_Lb
        '
        Me.lbl_Lb.AutoSize = True
        Me.lbl_Lb.Location = New System.Drawing.Point(540, 71)
        Me.lbl_Lb.Name = "lbl_Lb"
        Me.lbl_Lb.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Lb.TabIndex = 18
        Me.lbl_Lb.Text = "lbl_Lb"
        Me.lbl_Lb.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label5.Location = New System.Drawing.Point(346, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1, 271)
        Me.Label5.TabIndex = 19
        '
        'frmCalcCb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 296)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbl_Lb)
        Me.Controls.Add(Me.lblSection)
        Me.Controls.Add(Me.grpCurvature)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.lblResult3)
        Me.Controls.Add(Me.lblResult2)
        Me.Controls.Add(Me.lblResult1)
        Me.Controls.Add(Me.cmdCalculate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtMmax)
        Me.Controls.Add(Me.txtMc)
        Me.Controls.Add(Me.txtMb)
        Me.Controls.Add(Me.txtMa)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCalcCb"
        Me.Text = "Calculate Cb"
        Me.grpCurvature.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtMa As System.Windows.Forms.TextBox
    Friend WithEvents txtMb As System.Windows.Forms.TextBox
    Friend WithEvents txtMc As System.Windows.Forms.TextBox
    Friend WithEvents txtMmax As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
    Friend WithEvents lblResult1 As System.Windows.Forms.Label
    Friend WithEvents lblResult2 As System.Windows.Forms.Label
    Friend WithEvents lblResult3 As System.Windows.Forms.Label
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grpCurvature As System.Windows.Forms.GroupBox
    Friend WithEvents optCurvatureDouble As System.Windows.Forms.RadioButton
    Friend WithEvents optCurvatureSingle As System.Windows.Forms.RadioButton
    Friend WithEvents lblSection As System.Windows.Forms.Label
    Friend WithEvents lbl_Lb As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
End Namespace
