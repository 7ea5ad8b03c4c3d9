<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSectionProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSectionProperties))
        Me.picSection = New System.Windows.Forms.PictureBox()
        Me.lblStiff1 = New System.Windows.Forms.Label()
        Me.lblStiff2 = New System.Windows.Forms.Label()
        Me.lblStiff3 = New System.Windows.Forms.Label()
        Me.lblStiff4 = New System.Windows.Forms.Label()
        Me.lblStiff5 = New System.Windows.Forms.Label()
        Me.lblStiff6 = New System.Windows.Forms.Label()
        Me.lblStiff7 = New System.Windows.Forms.Label()
        Me.lblStiff8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblComb1 = New System.Windows.Forms.Label()
        Me.lblComb2 = New System.Windows.Forms.Label()
        Me.lblComb3 = New System.Windows.Forms.Label()
        Me.lblComb4 = New System.Windows.Forms.Label()
        Me.lblComb5 = New System.Windows.Forms.Label()
        Me.lblComb6 = New System.Windows.Forms.Label()
        Me.lblComb7 = New System.Windows.Forms.Label()
        Me.lblComb8 = New System.Windows.Forms.Label()
        Me.lblStiff_Data_1 = New System.Windows.Forms.Label()
        Me.lblStiff_Data_2 = New System.Windows.Forms.Label()
        Me.lblStiff_Data_3 = New System.Windows.Forms.Label()
        Me.lblStiff_Data_4 = New System.Windows.Forms.Label()
        Me.lblStiff_Data_5 = New System.Windows.Forms.Label()
        Me.lblStiff_Data_6 = New System.Windows.Forms.Label()
        Me.lblStiff_Data_7 = New System.Windows.Forms.Label()
        Me.lblStiff_Data_8 = New System.Windows.Forms.Label()
        Me.lblComb_Data_1 = New System.Windows.Forms.Label()
        Me.lblComb_Data_2 = New System.Windows.Forms.Label()
        Me.lblComb_Data_3 = New System.Windows.Forms.Label()
        Me.lblComb_Data_4 = New System.Windows.Forms.Label()
        Me.lblComb_Data_5 = New System.Windows.Forms.Label()
        Me.lblComb_Data_6 = New System.Windows.Forms.Label()
        Me.lblComb_Data_7 = New System.Windows.Forms.Label()
        Me.lblComb_Data_8 = New System.Windows.Forms.Label()
        CType(Me.picSection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSection
        '
        Me.picSection.BackColor = System.Drawing.Color.White
        Me.picSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSection.Location = New System.Drawing.Point(188, 25)
        Me.picSection.Name = "picSection"
        Me.picSection.Size = New System.Drawing.Size(287, 291)
        Me.picSection.TabIndex = 0
        Me.picSection.TabStop = False
        '
        'lblStiff1
        '
        Me.lblStiff1.AutoSize = True
        Me.lblStiff1.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff1.Location = New System.Drawing.Point(12, 28)
        Me.lblStiff1.Name = "lblStiff1"
        Me.lblStiff1.Size = New System.Drawing.Size(32, 13)
        Me.lblStiff1.TabIndex = 1
        Me.lblStiff1.Text = "Desc"
        '
        'lblStiff2
        '
        Me.lblStiff2.AutoSize = True
        Me.lblStiff2.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff2.Location = New System.Drawing.Point(12, 45)
        Me.lblStiff2.Name = "lblStiff2"
        Me.lblStiff2.Size = New System.Drawing.Size(34, 13)
        Me.lblStiff2.TabIndex = 2
        Me.lblStiff2.Text = "depth"
        '
        'lblStiff3
        '
        Me.lblStiff3.AutoSize = True
        Me.lblStiff3.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff3.Location = New System.Drawing.Point(12, 62)
        Me.lblStiff3.Name = "lblStiff3"
        Me.lblStiff3.Size = New System.Drawing.Size(22, 13)
        Me.lblStiff3.TabIndex = 3
        Me.lblStiff3.Text = "Tw"
        '
        'lblStiff4
        '
        Me.lblStiff4.AutoSize = True
        Me.lblStiff4.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff4.Location = New System.Drawing.Point(12, 79)
        Me.lblStiff4.Name = "lblStiff4"
        Me.lblStiff4.Size = New System.Drawing.Size(29, 13)
        Me.lblStiff4.TabIndex = 4
        Me.lblStiff4.Text = "Area"
        '
        'lblStiff5
        '
        Me.lblStiff5.AutoSize = True
        Me.lblStiff5.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff5.Location = New System.Drawing.Point(12, 96)
        Me.lblStiff5.Name = "lblStiff5"
        Me.lblStiff5.Size = New System.Drawing.Size(20, 13)
        Me.lblStiff5.TabIndex = 5
        Me.lblStiff5.Text = "Iyy"
        '
        'lblStiff6
        '
        Me.lblStiff6.AutoSize = True
        Me.lblStiff6.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff6.Location = New System.Drawing.Point(12, 113)
        Me.lblStiff6.Name = "lblStiff6"
        Me.lblStiff6.Size = New System.Drawing.Size(20, 13)
        Me.lblStiff6.TabIndex = 6
        Me.lblStiff6.Text = "Izz"
        '
        'lblStiff7
        '
        Me.lblStiff7.AutoSize = True
        Me.lblStiff7.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff7.Location = New System.Drawing.Point(12, 130)
        Me.lblStiff7.Name = "lblStiff7"
        Me.lblStiff7.Size = New System.Drawing.Size(39, 13)
        Me.lblStiff7.TabIndex = 7
        Me.lblStiff7.Text = "Label5"
        '
        'lblStiff8
        '
        Me.lblStiff8.AutoSize = True
        Me.lblStiff8.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff8.Location = New System.Drawing.Point(12, 147)
        Me.lblStiff8.Name = "lblStiff8"
        Me.lblStiff8.Size = New System.Drawing.Size(39, 13)
        Me.lblStiff8.TabIndex = 8
        Me.lblStiff8.Text = "Label6"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(11, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Stiffener properties"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Location = New System.Drawing.Point(12, 172)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Combined section properties"
        '
        'lblComb1
        '
        Me.lblComb1.AutoSize = True
        Me.lblComb1.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb1.Location = New System.Drawing.Point(11, 189)
        Me.lblComb1.Name = "lblComb1"
        Me.lblComb1.Size = New System.Drawing.Size(39, 13)
        Me.lblComb1.TabIndex = 11
        Me.lblComb1.Text = "Label6"
        '
        'lblComb2
        '
        Me.lblComb2.AutoSize = True
        Me.lblComb2.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb2.Location = New System.Drawing.Point(11, 206)
        Me.lblComb2.Name = "lblComb2"
        Me.lblComb2.Size = New System.Drawing.Size(39, 13)
        Me.lblComb2.TabIndex = 12
        Me.lblComb2.Text = "Label6"
        '
        'lblComb3
        '
        Me.lblComb3.AutoSize = True
        Me.lblComb3.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb3.Location = New System.Drawing.Point(11, 223)
        Me.lblComb3.Name = "lblComb3"
        Me.lblComb3.Size = New System.Drawing.Size(39, 13)
        Me.lblComb3.TabIndex = 13
        Me.lblComb3.Text = "Label6"
        '
        'lblComb4
        '
        Me.lblComb4.AutoSize = True
        Me.lblComb4.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb4.Location = New System.Drawing.Point(11, 240)
        Me.lblComb4.Name = "lblComb4"
        Me.lblComb4.Size = New System.Drawing.Size(39, 13)
        Me.lblComb4.TabIndex = 14
        Me.lblComb4.Text = "Label6"
        '
        'lblComb5
        '
        Me.lblComb5.AutoSize = True
        Me.lblComb5.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb5.Location = New System.Drawing.Point(11, 257)
        Me.lblComb5.Name = "lblComb5"
        Me.lblComb5.Size = New System.Drawing.Size(39, 13)
        Me.lblComb5.TabIndex = 15
        Me.lblComb5.Text = "Label6"
        '
        'lblComb6
        '
        Me.lblComb6.AutoSize = True
        Me.lblComb6.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb6.Location = New System.Drawing.Point(10, 274)
        Me.lblComb6.Name = "lblComb6"
        Me.lblComb6.Size = New System.Drawing.Size(39, 13)
        Me.lblComb6.TabIndex = 16
        Me.lblComb6.Text = "Label6"
        '
        'lblComb7
        '
        Me.lblComb7.AutoSize = True
        Me.lblComb7.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb7.Location = New System.Drawing.Point(11, 299)
        Me.lblComb7.Name = "lblComb7"
        Me.lblComb7.Size = New System.Drawing.Size(39, 13)
        Me.lblComb7.TabIndex = 17
        Me.lblComb7.Text = "Label6"
        '
        'lblComb8
        '
        Me.lblComb8.AutoSize = True
        Me.lblComb8.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb8.Location = New System.Drawing.Point(11, 316)
        Me.lblComb8.Name = "lblComb8"
        Me.lblComb8.Size = New System.Drawing.Size(39, 13)
        Me.lblComb8.TabIndex = 18
        Me.lblComb8.Text = "Label6"
        '
        'lblStiff_Data_1
        '
        Me.lblStiff_Data_1.AutoSize = True
        Me.lblStiff_Data_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff_Data_1.Location = New System.Drawing.Point(87, 28)
        Me.lblStiff_Data_1.Name = "lblStiff_Data_1"
        Me.lblStiff_Data_1.Size = New System.Drawing.Size(39, 13)
        Me.lblStiff_Data_1.TabIndex = 19
        Me.lblStiff_Data_1.Text = "Label3"
        '
        'lblStiff_Data_2
        '
        Me.lblStiff_Data_2.AutoSize = True
        Me.lblStiff_Data_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff_Data_2.Location = New System.Drawing.Point(87, 45)
        Me.lblStiff_Data_2.Name = "lblStiff_Data_2"
        Me.lblStiff_Data_2.Size = New System.Drawing.Size(39, 13)
        Me.lblStiff_Data_2.TabIndex = 20
        Me.lblStiff_Data_2.Text = "Label3"
        '
        'lblStiff_Data_3
        '
        Me.lblStiff_Data_3.AutoSize = True
        Me.lblStiff_Data_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff_Data_3.Location = New System.Drawing.Point(87, 62)
        Me.lblStiff_Data_3.Name = "lblStiff_Data_3"
        Me.lblStiff_Data_3.Size = New System.Drawing.Size(39, 13)
        Me.lblStiff_Data_3.TabIndex = 21
        Me.lblStiff_Data_3.Text = "Label3"
        '
        'lblStiff_Data_4
        '
        Me.lblStiff_Data_4.AutoSize = True
        Me.lblStiff_Data_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff_Data_4.Location = New System.Drawing.Point(87, 79)
        Me.lblStiff_Data_4.Name = "lblStiff_Data_4"
        Me.lblStiff_Data_4.Size = New System.Drawing.Size(39, 13)
        Me.lblStiff_Data_4.TabIndex = 22
        Me.lblStiff_Data_4.Text = "Label3"
        '
        'lblStiff_Data_5
        '
        Me.lblStiff_Data_5.AutoSize = True
        Me.lblStiff_Data_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff_Data_5.Location = New System.Drawing.Point(87, 96)
        Me.lblStiff_Data_5.Name = "lblStiff_Data_5"
        Me.lblStiff_Data_5.Size = New System.Drawing.Size(39, 13)
        Me.lblStiff_Data_5.TabIndex = 23
        Me.lblStiff_Data_5.Text = "Label3"
        '
        'lblStiff_Data_6
        '
        Me.lblStiff_Data_6.AutoSize = True
        Me.lblStiff_Data_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff_Data_6.Location = New System.Drawing.Point(87, 113)
        Me.lblStiff_Data_6.Name = "lblStiff_Data_6"
        Me.lblStiff_Data_6.Size = New System.Drawing.Size(39, 13)
        Me.lblStiff_Data_6.TabIndex = 24
        Me.lblStiff_Data_6.Text = "Label3"
        '
        'lblStiff_Data_7
        '
        Me.lblStiff_Data_7.AutoSize = True
        Me.lblStiff_Data_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff_Data_7.Location = New System.Drawing.Point(87, 130)
        Me.lblStiff_Data_7.Name = "lblStiff_Data_7"
        Me.lblStiff_Data_7.Size = New System.Drawing.Size(39, 13)
        Me.lblStiff_Data_7.TabIndex = 25
        Me.lblStiff_Data_7.Text = "Label3"
        '
        'lblStiff_Data_8
        '
        Me.lblStiff_Data_8.AutoSize = True
        Me.lblStiff_Data_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblStiff_Data_8.Location = New System.Drawing.Point(87, 147)
        Me.lblStiff_Data_8.Name = "lblStiff_Data_8"
        Me.lblStiff_Data_8.Size = New System.Drawing.Size(39, 13)
        Me.lblStiff_Data_8.TabIndex = 26
        Me.lblStiff_Data_8.Text = "Label3"
        '
        'lblComb_Data_1
        '
        Me.lblComb_Data_1.AutoSize = True
        Me.lblComb_Data_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb_Data_1.Location = New System.Drawing.Point(87, 189)
        Me.lblComb_Data_1.Name = "lblComb_Data_1"
        Me.lblComb_Data_1.Size = New System.Drawing.Size(45, 13)
        Me.lblComb_Data_1.TabIndex = 27
        Me.lblComb_Data_1.Text = "Label10"
        '
        'lblComb_Data_2
        '
        Me.lblComb_Data_2.AutoSize = True
        Me.lblComb_Data_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb_Data_2.Location = New System.Drawing.Point(87, 206)
        Me.lblComb_Data_2.Name = "lblComb_Data_2"
        Me.lblComb_Data_2.Size = New System.Drawing.Size(45, 13)
        Me.lblComb_Data_2.TabIndex = 28
        Me.lblComb_Data_2.Text = "Label11"
        '
        'lblComb_Data_3
        '
        Me.lblComb_Data_3.AutoSize = True
        Me.lblComb_Data_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb_Data_3.Location = New System.Drawing.Point(87, 223)
        Me.lblComb_Data_3.Name = "lblComb_Data_3"
        Me.lblComb_Data_3.Size = New System.Drawing.Size(45, 13)
        Me.lblComb_Data_3.TabIndex = 29
        Me.lblComb_Data_3.Text = "Label12"
        '
        'lblComb_Data_4
        '
        Me.lblComb_Data_4.AutoSize = True
        Me.lblComb_Data_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb_Data_4.Location = New System.Drawing.Point(87, 240)
        Me.lblComb_Data_4.Name = "lblComb_Data_4"
        Me.lblComb_Data_4.Size = New System.Drawing.Size(45, 13)
        Me.lblComb_Data_4.TabIndex = 30
        Me.lblComb_Data_4.Text = "Label13"
        '
        'lblComb_Data_5
        '
        Me.lblComb_Data_5.AutoSize = True
        Me.lblComb_Data_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb_Data_5.Location = New System.Drawing.Point(87, 257)
        Me.lblComb_Data_5.Name = "lblComb_Data_5"
        Me.lblComb_Data_5.Size = New System.Drawing.Size(45, 13)
        Me.lblComb_Data_5.TabIndex = 31
        Me.lblComb_Data_5.Text = "Label14"
        '
        'lblComb_Data_6
        '
        Me.lblComb_Data_6.AutoSize = True
        Me.lblComb_Data_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb_Data_6.Location = New System.Drawing.Point(87, 274)
        Me.lblComb_Data_6.Name = "lblComb_Data_6"
        Me.lblComb_Data_6.Size = New System.Drawing.Size(45, 13)
        Me.lblComb_Data_6.TabIndex = 32
        Me.lblComb_Data_6.Text = "Label15"
        '
        'lblComb_Data_7
        '
        Me.lblComb_Data_7.AutoSize = True
        Me.lblComb_Data_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb_Data_7.Location = New System.Drawing.Point(87, 299)
        Me.lblComb_Data_7.Name = "lblComb_Data_7"
        Me.lblComb_Data_7.Size = New System.Drawing.Size(45, 13)
        Me.lblComb_Data_7.TabIndex = 33
        Me.lblComb_Data_7.Text = "Label16"
        '
        'lblComb_Data_8
        '
        Me.lblComb_Data_8.AutoSize = True
        Me.lblComb_Data_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblComb_Data_8.Location = New System.Drawing.Point(87, 316)
        Me.lblComb_Data_8.Name = "lblComb_Data_8"
        Me.lblComb_Data_8.Size = New System.Drawing.Size(45, 13)
        Me.lblComb_Data_8.TabIndex = 34
        Me.lblComb_Data_8.Text = "Label17"
        '
        'frmSectionProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(483, 335)
        Me.Controls.Add(Me.lblComb_Data_8)
        Me.Controls.Add(Me.lblComb_Data_7)
        Me.Controls.Add(Me.lblComb_Data_6)
        Me.Controls.Add(Me.lblComb_Data_5)
        Me.Controls.Add(Me.lblComb_Data_4)
        Me.Controls.Add(Me.lblComb_Data_3)
        Me.Controls.Add(Me.lblComb_Data_2)
        Me.Controls.Add(Me.lblComb_Data_1)
        Me.Controls.Add(Me.lblStiff_Data_8)
        Me.Controls.Add(Me.lblStiff_Data_7)
        Me.Controls.Add(Me.lblStiff_Data_6)
        Me.Controls.Add(Me.lblStiff_Data_5)
        Me.Controls.Add(Me.lblStiff_Data_4)
        Me.Controls.Add(Me.lblStiff_Data_3)
        Me.Controls.Add(Me.lblStiff_Data_2)
        Me.Controls.Add(Me.lblStiff_Data_1)
        Me.Controls.Add(Me.lblComb8)
        Me.Controls.Add(Me.lblComb7)
        Me.Controls.Add(Me.lblComb6)
        Me.Controls.Add(Me.lblComb5)
        Me.Controls.Add(Me.lblComb4)
        Me.Controls.Add(Me.lblComb3)
        Me.Controls.Add(Me.lblComb2)
        Me.Controls.Add(Me.lblComb1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblStiff8)
        Me.Controls.Add(Me.lblStiff7)
        Me.Controls.Add(Me.lblStiff6)
        Me.Controls.Add(Me.lblStiff5)
        Me.Controls.Add(Me.lblStiff4)
        Me.Controls.Add(Me.lblStiff3)
        Me.Controls.Add(Me.lblStiff2)
        Me.Controls.Add(Me.lblStiff1)
        Me.Controls.Add(Me.picSection)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSectionProperties"
        Me.Text = "Section properties"
        CType(Me.picSection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picSection As System.Windows.Forms.PictureBox
    Friend WithEvents lblStiff1 As System.Windows.Forms.Label
    Friend WithEvents lblStiff2 As System.Windows.Forms.Label
    Friend WithEvents lblStiff3 As System.Windows.Forms.Label
    Friend WithEvents lblStiff4 As System.Windows.Forms.Label
    Friend WithEvents lblStiff5 As System.Windows.Forms.Label
    Friend WithEvents lblStiff6 As System.Windows.Forms.Label
    Friend WithEvents lblStiff7 As System.Windows.Forms.Label
    Friend WithEvents lblStiff8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblComb1 As System.Windows.Forms.Label
    Friend WithEvents lblComb2 As System.Windows.Forms.Label
    Friend WithEvents lblComb3 As System.Windows.Forms.Label
    Friend WithEvents lblComb4 As System.Windows.Forms.Label
    Friend WithEvents lblComb5 As System.Windows.Forms.Label
    Friend WithEvents lblComb6 As System.Windows.Forms.Label
    Friend WithEvents lblComb7 As System.Windows.Forms.Label
    Friend WithEvents lblComb8 As System.Windows.Forms.Label
    Friend WithEvents lblStiff_Data_1 As System.Windows.Forms.Label
    Friend WithEvents lblStiff_Data_2 As System.Windows.Forms.Label
    Friend WithEvents lblStiff_Data_3 As System.Windows.Forms.Label
    Friend WithEvents lblStiff_Data_4 As System.Windows.Forms.Label
    Friend WithEvents lblStiff_Data_5 As System.Windows.Forms.Label
    Friend WithEvents lblStiff_Data_6 As System.Windows.Forms.Label
    Friend WithEvents lblStiff_Data_7 As System.Windows.Forms.Label
    Friend WithEvents lblStiff_Data_8 As System.Windows.Forms.Label
    Friend WithEvents lblComb_Data_1 As System.Windows.Forms.Label
    Friend WithEvents lblComb_Data_2 As System.Windows.Forms.Label
    Friend WithEvents lblComb_Data_3 As System.Windows.Forms.Label
    Friend WithEvents lblComb_Data_4 As System.Windows.Forms.Label
    Friend WithEvents lblComb_Data_5 As System.Windows.Forms.Label
    Friend WithEvents lblComb_Data_6 As System.Windows.Forms.Label
    Friend WithEvents lblComb_Data_7 As System.Windows.Forms.Label
    Friend WithEvents lblComb_Data_8 As System.Windows.Forms.Label
End Class
