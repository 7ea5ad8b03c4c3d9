<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAISC360_Tee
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAISC360_Tee))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtIn_6 = New System.Windows.Forms.TextBox
        Me.txtIn_5 = New System.Windows.Forms.TextBox
        Me.txtIn_4 = New System.Windows.Forms.TextBox
        Me.txtIn_3 = New System.Windows.Forms.TextBox
        Me.txtIn_2 = New System.Windows.Forms.TextBox
        Me.txtIn_1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblDesignLoads = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblEffectiveLengths = New System.Windows.Forms.Label
        Me.txtIn_0 = New System.Windows.Forms.TextBox
        Me.lblFy = New System.Windows.Forms.Label
        Me._lblLine_0 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.optUnits_SI = New System.Windows.Forms.RadioButton
        Me.optUnits_US = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblSect_10 = New System.Windows.Forms.Label
        Me.lblSect_9 = New System.Windows.Forms.Label
        Me.lblS13 = New System.Windows.Forms.Label
        Me.lblS12 = New System.Windows.Forms.Label
        Me.lblS11 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblS0 = New System.Windows.Forms.Label
        Me.lblSect_8 = New System.Windows.Forms.Label
        Me.lblS10 = New System.Windows.Forms.Label
        Me.lblSect_7 = New System.Windows.Forms.Label
        Me.lblSect_6 = New System.Windows.Forms.Label
        Me.lblS9 = New System.Windows.Forms.Label
        Me.lblS8 = New System.Windows.Forms.Label
        Me.lblS7 = New System.Windows.Forms.Label
        Me.lblSect_5 = New System.Windows.Forms.Label
        Me.lblS6 = New System.Windows.Forms.Label
        Me.lblSect_4 = New System.Windows.Forms.Label
        Me.lblS5 = New System.Windows.Forms.Label
        Me.lblSect_3 = New System.Windows.Forms.Label
        Me.lblS4 = New System.Windows.Forms.Label
        Me.lblSect_2 = New System.Windows.Forms.Label
        Me.lblS3 = New System.Windows.Forms.Label
        Me.lblSect_1 = New System.Windows.Forms.Label
        Me.lblS2 = New System.Windows.Forms.Label
        Me.lblSect_0 = New System.Windows.Forms.Label
        Me.lblS1 = New System.Windows.Forms.Label
        Me.txtTeeIn_3 = New System.Windows.Forms.TextBox
        Me.txtTeeIn_2 = New System.Windows.Forms.TextBox
        Me.txtTeeIn_1 = New System.Windows.Forms.TextBox
        Me.txtTeeIn_0 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblTeeSectionDims = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.picPlot = New System.Windows.Forms.PictureBox
        Me.lblError = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblStress_3 = New System.Windows.Forms.Label
        Me.lblStress_2 = New System.Windows.Forms.Label
        Me.lblStress_1 = New System.Windows.Forms.Label
        Me.lblStress_0 = New System.Windows.Forms.Label
        Me.cmdCalcDetails = New System.Windows.Forms.Button
        Me.lblCodeCheck_4 = New System.Windows.Forms.Label
        Me.lblCodeCheck_3 = New System.Windows.Forms.Label
        Me.lblCodeCheck_2 = New System.Windows.Forms.Label
        Me.lblCodeCheck_1 = New System.Windows.Forms.Label
        Me.lblCodeCheck_0 = New System.Windows.Forms.Label
        Me.lblPass_Fail_3 = New System.Windows.Forms.Label
        Me.lblPass_Fail_1 = New System.Windows.Forms.Label
        Me.lblPass_Fail_2 = New System.Windows.Forms.Label
        Me.lblCodeCheck_9 = New System.Windows.Forms.Label
        Me.lblCodeCheck_8 = New System.Windows.Forms.Label
        Me.lblCodeCheck_7 = New System.Windows.Forms.Label
        Me.lblCodeCheck_6 = New System.Windows.Forms.Label
        Me.lblCodeCheck_5 = New System.Windows.Forms.Label
        Me.lblCodeCheck_14 = New System.Windows.Forms.Label
        Me.lblCodeCheck_13 = New System.Windows.Forms.Label
        Me.lblCodeCheck_12 = New System.Windows.Forms.Label
        Me.lblCodeCheck_11 = New System.Windows.Forms.Label
        Me.lblCodeCheck_10 = New System.Windows.Forms.Label
        Me.lblCodeCheck_15 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picPlot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtIn_6)
        Me.GroupBox1.Controls.Add(Me.txtIn_5)
        Me.GroupBox1.Controls.Add(Me.txtIn_4)
        Me.GroupBox1.Controls.Add(Me.txtIn_3)
        Me.GroupBox1.Controls.Add(Me.txtIn_2)
        Me.GroupBox1.Controls.Add(Me.txtIn_1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lblDesignLoads)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblEffectiveLengths)
        Me.GroupBox1.Controls.Add(Me.txtIn_0)
        Me.GroupBox1.Controls.Add(Me.lblFy)
        Me.GroupBox1.Controls.Add(Me._lblLine_0)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.optUnits_SI)
        Me.GroupBox1.Controls.Add(Me.optUnits_US)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(204, 386)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General data"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 234)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(189, 2)
        Me.Label15.TabIndex = 186
        Me.Label15.Text = "Label2"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Black
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(7, 121)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(189, 2)
        Me.Label14.TabIndex = 185
        Me.Label14.Text = "Label2"
        '
        'txtIn_6
        '
        Me.txtIn_6.Location = New System.Drawing.Point(139, 357)
        Me.txtIn_6.Name = "txtIn_6"
        Me.txtIn_6.Size = New System.Drawing.Size(57, 20)
        Me.txtIn_6.TabIndex = 184
        '
        'txtIn_5
        '
        Me.txtIn_5.Location = New System.Drawing.Point(139, 315)
        Me.txtIn_5.Name = "txtIn_5"
        Me.txtIn_5.Size = New System.Drawing.Size(57, 20)
        Me.txtIn_5.TabIndex = 183
        '
        'txtIn_4
        '
        Me.txtIn_4.Location = New System.Drawing.Point(139, 265)
        Me.txtIn_4.Name = "txtIn_4"
        Me.txtIn_4.Size = New System.Drawing.Size(57, 20)
        Me.txtIn_4.TabIndex = 182
        '
        'txtIn_3
        '
        Me.txtIn_3.Location = New System.Drawing.Point(139, 207)
        Me.txtIn_3.Name = "txtIn_3"
        Me.txtIn_3.Size = New System.Drawing.Size(57, 20)
        Me.txtIn_3.TabIndex = 181
        '
        'txtIn_2
        '
        Me.txtIn_2.Location = New System.Drawing.Point(139, 181)
        Me.txtIn_2.Name = "txtIn_2"
        Me.txtIn_2.Size = New System.Drawing.Size(57, 20)
        Me.txtIn_2.TabIndex = 180
        '
        'txtIn_1
        '
        Me.txtIn_1.Location = New System.Drawing.Point(139, 155)
        Me.txtIn_1.Name = "txtIn_1"
        Me.txtIn_1.Size = New System.Drawing.Size(57, 20)
        Me.txtIn_1.TabIndex = 179
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 364)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 13)
        Me.Label10.TabIndex = 178
        Me.Label10.Text = "Shear"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(13, 302)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 58)
        Me.Label9.TabIndex = 177
        Me.Label9.Text = "Mxx.    +ve for stem in compression. -ve only  if stem is in tension for full len" & _
            "gth. (See F9.1. )"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 268)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 27)
        Me.Label8.TabIndex = 176
        Me.Label8.Text = "Axial " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (compression is +ve)"
        '
        'lblDesignLoads
        '
        Me.lblDesignLoads.AutoSize = True
        Me.lblDesignLoads.Location = New System.Drawing.Point(8, 247)
        Me.lblDesignLoads.Name = "lblDesignLoads"
        Me.lblDesignLoads.Size = New System.Drawing.Size(68, 13)
        Me.lblDesignLoads.TabIndex = 175
        Me.lblDesignLoads.Text = "Design loads"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 210)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 13)
        Me.Label6.TabIndex = 174
        Me.Label6.Text = "KyLy column length"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 180)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 13)
        Me.Label5.TabIndex = 173
        Me.Label5.Text = "KxLx column length"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 172
        Me.Label4.Text = "Lb beam compression"
        '
        'lblEffectiveLengths
        '
        Me.lblEffectiveLengths.AutoSize = True
        Me.lblEffectiveLengths.Location = New System.Drawing.Point(7, 133)
        Me.lblEffectiveLengths.Name = "lblEffectiveLengths"
        Me.lblEffectiveLengths.Size = New System.Drawing.Size(86, 13)
        Me.lblEffectiveLengths.TabIndex = 171
        Me.lblEffectiveLengths.Text = "Effective lengths"
        '
        'txtIn_0
        '
        Me.txtIn_0.Location = New System.Drawing.Point(139, 90)
        Me.txtIn_0.Name = "txtIn_0"
        Me.txtIn_0.Size = New System.Drawing.Size(57, 20)
        Me.txtIn_0.TabIndex = 170
        '
        'lblFy
        '
        Me.lblFy.AutoSize = True
        Me.lblFy.Location = New System.Drawing.Point(10, 93)
        Me.lblFy.Name = "lblFy"
        Me.lblFy.Size = New System.Drawing.Size(18, 13)
        Me.lblFy.TabIndex = 169
        Me.lblFy.Text = "Fy"
        '
        '_lblLine_0
        '
        Me._lblLine_0.BackColor = System.Drawing.Color.Black
        Me._lblLine_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_0.Location = New System.Drawing.Point(8, 76)
        Me._lblLine_0.Name = "_lblLine_0"
        Me._lblLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_0.Size = New System.Drawing.Size(189, 2)
        Me._lblLine_0.TabIndex = 168
        Me._lblLine_0.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Units"
        '
        'optUnits_SI
        '
        Me.optUnits_SI.AutoSize = True
        Me.optUnits_SI.Location = New System.Drawing.Point(49, 47)
        Me.optUnits_SI.Name = "optUnits_SI"
        Me.optUnits_SI.Size = New System.Drawing.Size(136, 17)
        Me.optUnits_SI.TabIndex = 1
        Me.optUnits_SI.Text = "SI (mm, MPa, kN, kNm)"
        Me.optUnits_SI.UseVisualStyleBackColor = True
        '
        'optUnits_US
        '
        Me.optUnits_US.AutoSize = True
        Me.optUnits_US.Location = New System.Drawing.Point(49, 25)
        Me.optUnits_US.Name = "optUnits_US"
        Me.optUnits_US.Size = New System.Drawing.Size(102, 17)
        Me.optUnits_US.TabIndex = 0
        Me.optUnits_US.Text = "US (kips,inches)"
        Me.optUnits_US.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.lblSect_10)
        Me.GroupBox2.Controls.Add(Me.lblSect_9)
        Me.GroupBox2.Controls.Add(Me.lblS13)
        Me.GroupBox2.Controls.Add(Me.lblS12)
        Me.GroupBox2.Controls.Add(Me.lblS11)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.lblS0)
        Me.GroupBox2.Controls.Add(Me.lblSect_8)
        Me.GroupBox2.Controls.Add(Me.lblS10)
        Me.GroupBox2.Controls.Add(Me.lblSect_7)
        Me.GroupBox2.Controls.Add(Me.lblSect_6)
        Me.GroupBox2.Controls.Add(Me.lblS9)
        Me.GroupBox2.Controls.Add(Me.lblS8)
        Me.GroupBox2.Controls.Add(Me.lblS7)
        Me.GroupBox2.Controls.Add(Me.lblSect_5)
        Me.GroupBox2.Controls.Add(Me.lblS6)
        Me.GroupBox2.Controls.Add(Me.lblSect_4)
        Me.GroupBox2.Controls.Add(Me.lblS5)
        Me.GroupBox2.Controls.Add(Me.lblSect_3)
        Me.GroupBox2.Controls.Add(Me.lblS4)
        Me.GroupBox2.Controls.Add(Me.lblSect_2)
        Me.GroupBox2.Controls.Add(Me.lblS3)
        Me.GroupBox2.Controls.Add(Me.lblSect_1)
        Me.GroupBox2.Controls.Add(Me.lblS2)
        Me.GroupBox2.Controls.Add(Me.lblSect_0)
        Me.GroupBox2.Controls.Add(Me.lblS1)
        Me.GroupBox2.Controls.Add(Me.txtTeeIn_3)
        Me.GroupBox2.Controls.Add(Me.txtTeeIn_2)
        Me.GroupBox2.Controls.Add(Me.txtTeeIn_1)
        Me.GroupBox2.Controls.Add(Me.txtTeeIn_0)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lblTeeSectionDims)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.picPlot)
        Me.GroupBox2.Location = New System.Drawing.Point(217, 36)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(278, 386)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Section properties"
        '
        'lblSect_10
        '
        Me.lblSect_10.BackColor = System.Drawing.SystemColors.Control
        Me.lblSect_10.Location = New System.Drawing.Point(182, 357)
        Me.lblSect_10.Name = "lblSect_10"
        Me.lblSect_10.Size = New System.Drawing.Size(64, 14)
        Me.lblSect_10.TabIndex = 174
        Me.lblSect_10.Text = "plast"
        '
        'lblSect_9
        '
        Me.lblSect_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblSect_9.Location = New System.Drawing.Point(45, 357)
        Me.lblSect_9.Name = "lblSect_9"
        Me.lblSect_9.Size = New System.Drawing.Size(58, 14)
        Me.lblSect_9.TabIndex = 173
        Me.lblSect_9.Text = "plast"
        '
        'lblS13
        '
        Me.lblS13.AutoSize = True
        Me.lblS13.Location = New System.Drawing.Point(141, 357)
        Me.lblS13.Name = "lblS13"
        Me.lblS13.Size = New System.Drawing.Size(40, 13)
        Me.lblS13.TabIndex = 172
        Me.lblS13.Text = "Bottom"
        '
        'lblS12
        '
        Me.lblS12.AutoSize = True
        Me.lblS12.Location = New System.Drawing.Point(13, 357)
        Me.lblS12.Name = "lblS12"
        Me.lblS12.Size = New System.Drawing.Size(26, 13)
        Me.lblS12.TabIndex = 171
        Me.lblS12.Text = "Top"
        '
        'lblS11
        '
        Me.lblS11.AutoSize = True
        Me.lblS11.Location = New System.Drawing.Point(13, 336)
        Me.lblS11.Name = "lblS11"
        Me.lblS11.Size = New System.Drawing.Size(155, 13)
        Me.lblS11.TabIndex = 170
        Me.lblS11.Text = "Distances to elastic neutral axis"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(19, 155)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(250, 2)
        Me.Label2.TabIndex = 169
        Me.Label2.Text = "Label2"
        '
        'lblS0
        '
        Me.lblS0.AutoSize = True
        Me.lblS0.Location = New System.Drawing.Point(13, 167)
        Me.lblS0.Name = "lblS0"
        Me.lblS0.Size = New System.Drawing.Size(54, 13)
        Me.lblS0.TabIndex = 29
        Me.lblS0.Text = "Properties"
        '
        'lblSect_8
        '
        Me.lblSect_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblSect_8.Location = New System.Drawing.Point(153, 308)
        Me.lblSect_8.Name = "lblSect_8"
        Me.lblSect_8.Size = New System.Drawing.Size(91, 14)
        Me.lblSect_8.TabIndex = 28
        Me.lblSect_8.Text = "plast"
        '
        'lblS10
        '
        Me.lblS10.AutoSize = True
        Me.lblS10.BackColor = System.Drawing.SystemColors.Control
        Me.lblS10.Location = New System.Drawing.Point(13, 308)
        Me.lblS10.Name = "lblS10"
        Me.lblS10.Size = New System.Drawing.Size(102, 13)
        Me.lblS10.TabIndex = 27
        Me.lblS10.Text = "Plastic modulus   x-x"
        '
        'lblSect_7
        '
        Me.lblSect_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblSect_7.Location = New System.Drawing.Point(153, 281)
        Me.lblSect_7.Name = "lblSect_7"
        Me.lblSect_7.Size = New System.Drawing.Size(95, 14)
        Me.lblSect_7.TabIndex = 26
        Me.lblSect_7.Text = "Zbot"
        '
        'lblSect_6
        '
        Me.lblSect_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblSect_6.Location = New System.Drawing.Point(153, 264)
        Me.lblSect_6.Name = "lblSect_6"
        Me.lblSect_6.Size = New System.Drawing.Size(95, 14)
        Me.lblSect_6.TabIndex = 25
        Me.lblSect_6.Text = "Ztop"
        '
        'lblS9
        '
        Me.lblS9.AutoSize = True
        Me.lblS9.BackColor = System.Drawing.SystemColors.Control
        Me.lblS9.Location = New System.Drawing.Point(108, 281)
        Me.lblS9.Name = "lblS9"
        Me.lblS9.Size = New System.Drawing.Size(31, 13)
        Me.lblS9.TabIndex = 24
        Me.lblS9.Text = "Stem"
        '
        'lblS8
        '
        Me.lblS8.AutoSize = True
        Me.lblS8.BackColor = System.Drawing.SystemColors.Control
        Me.lblS8.Location = New System.Drawing.Point(108, 264)
        Me.lblS8.Name = "lblS8"
        Me.lblS8.Size = New System.Drawing.Size(39, 13)
        Me.lblS8.TabIndex = 23
        Me.lblS8.Text = "Flange"
        '
        'lblS7
        '
        Me.lblS7.AutoSize = True
        Me.lblS7.BackColor = System.Drawing.SystemColors.Control
        Me.lblS7.Location = New System.Drawing.Point(13, 264)
        Me.lblS7.Name = "lblS7"
        Me.lblS7.Size = New System.Drawing.Size(71, 13)
        Me.lblS7.TabIndex = 22
        Me.lblS7.Text = "Elastic moduli"
        '
        'lblSect_5
        '
        Me.lblSect_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblSect_5.Location = New System.Drawing.Point(65, 244)
        Me.lblSect_5.Name = "lblSect_5"
        Me.lblSect_5.Size = New System.Drawing.Size(82, 14)
        Me.lblSect_5.TabIndex = 21
        Me.lblSect_5.Text = "J torsion"
        '
        'lblS6
        '
        Me.lblS6.AutoSize = True
        Me.lblS6.BackColor = System.Drawing.SystemColors.Control
        Me.lblS6.Location = New System.Drawing.Point(13, 244)
        Me.lblS6.Name = "lblS6"
        Me.lblS6.Size = New System.Drawing.Size(46, 13)
        Me.lblS6.TabIndex = 20
        Me.lblS6.Text = "J torsion"
        '
        'lblSect_4
        '
        Me.lblSect_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblSect_4.Location = New System.Drawing.Point(179, 223)
        Me.lblSect_4.Name = "lblSect_4"
        Me.lblSect_4.Size = New System.Drawing.Size(54, 14)
        Me.lblSect_4.TabIndex = 19
        Me.lblSect_4.Text = "ryy"
        '
        'lblS5
        '
        Me.lblS5.AutoSize = True
        Me.lblS5.BackColor = System.Drawing.SystemColors.Control
        Me.lblS5.Location = New System.Drawing.Point(153, 223)
        Me.lblS5.Name = "lblS5"
        Me.lblS5.Size = New System.Drawing.Size(20, 13)
        Me.lblS5.TabIndex = 18
        Me.lblS5.Text = "ryy"
        '
        'lblSect_3
        '
        Me.lblSect_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblSect_3.Location = New System.Drawing.Point(65, 223)
        Me.lblSect_3.Name = "lblSect_3"
        Me.lblSect_3.Size = New System.Drawing.Size(59, 14)
        Me.lblSect_3.TabIndex = 17
        Me.lblSect_3.Text = "rxx"
        '
        'lblS4
        '
        Me.lblS4.AutoSize = True
        Me.lblS4.BackColor = System.Drawing.SystemColors.Control
        Me.lblS4.Location = New System.Drawing.Point(13, 223)
        Me.lblS4.Name = "lblS4"
        Me.lblS4.Size = New System.Drawing.Size(20, 13)
        Me.lblS4.TabIndex = 16
        Me.lblS4.Text = "rxx"
        '
        'lblSect_2
        '
        Me.lblSect_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblSect_2.Location = New System.Drawing.Point(176, 201)
        Me.lblSect_2.Name = "lblSect_2"
        Me.lblSect_2.Size = New System.Drawing.Size(75, 14)
        Me.lblSect_2.TabIndex = 15
        Me.lblSect_2.Text = "Iyy"
        '
        'lblS3
        '
        Me.lblS3.AutoSize = True
        Me.lblS3.BackColor = System.Drawing.SystemColors.Control
        Me.lblS3.Location = New System.Drawing.Point(153, 201)
        Me.lblS3.Name = "lblS3"
        Me.lblS3.Size = New System.Drawing.Size(20, 13)
        Me.lblS3.TabIndex = 14
        Me.lblS3.Text = "Iyy"
        '
        'lblSect_1
        '
        Me.lblSect_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblSect_1.Location = New System.Drawing.Point(66, 204)
        Me.lblSect_1.Name = "lblSect_1"
        Me.lblSect_1.Size = New System.Drawing.Size(79, 14)
        Me.lblSect_1.TabIndex = 13
        Me.lblSect_1.Text = "Ixx"
        '
        'lblS2
        '
        Me.lblS2.AutoSize = True
        Me.lblS2.BackColor = System.Drawing.SystemColors.Control
        Me.lblS2.Location = New System.Drawing.Point(13, 204)
        Me.lblS2.Name = "lblS2"
        Me.lblS2.Size = New System.Drawing.Size(20, 13)
        Me.lblS2.TabIndex = 12
        Me.lblS2.Text = "Ixx"
        '
        'lblSect_0
        '
        Me.lblSect_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblSect_0.Location = New System.Drawing.Point(65, 185)
        Me.lblSect_0.Name = "lblSect_0"
        Me.lblSect_0.Size = New System.Drawing.Size(80, 14)
        Me.lblSect_0.TabIndex = 11
        Me.lblSect_0.Text = "area"
        '
        'lblS1
        '
        Me.lblS1.AutoSize = True
        Me.lblS1.BackColor = System.Drawing.SystemColors.Control
        Me.lblS1.Location = New System.Drawing.Point(13, 185)
        Me.lblS1.Name = "lblS1"
        Me.lblS1.Size = New System.Drawing.Size(29, 13)
        Me.lblS1.TabIndex = 10
        Me.lblS1.Text = "Area"
        '
        'txtTeeIn_3
        '
        Me.txtTeeIn_3.Location = New System.Drawing.Point(105, 119)
        Me.txtTeeIn_3.Name = "txtTeeIn_3"
        Me.txtTeeIn_3.Size = New System.Drawing.Size(68, 20)
        Me.txtTeeIn_3.TabIndex = 9
        '
        'txtTeeIn_2
        '
        Me.txtTeeIn_2.Location = New System.Drawing.Point(105, 96)
        Me.txtTeeIn_2.Name = "txtTeeIn_2"
        Me.txtTeeIn_2.Size = New System.Drawing.Size(68, 20)
        Me.txtTeeIn_2.TabIndex = 8
        '
        'txtTeeIn_1
        '
        Me.txtTeeIn_1.Location = New System.Drawing.Point(105, 73)
        Me.txtTeeIn_1.Name = "txtTeeIn_1"
        Me.txtTeeIn_1.Size = New System.Drawing.Size(68, 20)
        Me.txtTeeIn_1.TabIndex = 7
        '
        'txtTeeIn_0
        '
        Me.txtTeeIn_0.Location = New System.Drawing.Point(105, 51)
        Me.txtTeeIn_0.Name = "txtTeeIn_0"
        Me.txtTeeIn_0.Size = New System.Drawing.Size(68, 20)
        Me.txtTeeIn_0.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 122)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(79, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Stem thickness"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Flange thickness"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Flange breadth"
        '
        'lblTeeSectionDims
        '
        Me.lblTeeSectionDims.AutoSize = True
        Me.lblTeeSectionDims.Location = New System.Drawing.Point(13, 27)
        Me.lblTeeSectionDims.Name = "lblTeeSectionDims"
        Me.lblTeeSectionDims.Size = New System.Drawing.Size(118, 13)
        Me.lblTeeSectionDims.TabIndex = 2
        Me.lblTeeSectionDims.Text = "Tee section dimensions"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Total depth"
        '
        'picPlot
        '
        Me.picPlot.BackColor = System.Drawing.Color.White
        Me.picPlot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPlot.Location = New System.Drawing.Point(179, 51)
        Me.picPlot.Name = "picPlot"
        Me.picPlot.Size = New System.Drawing.Size(87, 88)
        Me.picPlot.TabIndex = 0
        Me.picPlot.TabStop = False
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.Color.Red
        Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.Color.White
        Me.lblError.Location = New System.Drawing.Point(15, 293)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(203, 28)
        Me.lblError.TabIndex = 30
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblError.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.lblStress_3)
        Me.GroupBox3.Controls.Add(Me.lblError)
        Me.GroupBox3.Controls.Add(Me.lblStress_2)
        Me.GroupBox3.Controls.Add(Me.lblStress_1)
        Me.GroupBox3.Controls.Add(Me.lblStress_0)
        Me.GroupBox3.Controls.Add(Me.cmdCalcDetails)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_4)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_3)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_2)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_1)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_0)
        Me.GroupBox3.Controls.Add(Me.lblPass_Fail_3)
        Me.GroupBox3.Controls.Add(Me.lblPass_Fail_1)
        Me.GroupBox3.Controls.Add(Me.lblPass_Fail_2)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_9)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_8)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_7)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_6)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_5)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_14)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_13)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_12)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_11)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_10)
        Me.GroupBox3.Controls.Add(Me.lblCodeCheck_15)
        Me.GroupBox3.Location = New System.Drawing.Point(497, 36)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(227, 386)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Code check results"
        '
        'lblStress_3
        '
        Me.lblStress_3.AutoSize = True
        Me.lblStress_3.Location = New System.Drawing.Point(12, 247)
        Me.lblStress_3.Name = "lblStress_3"
        Me.lblStress_3.Size = New System.Drawing.Size(39, 13)
        Me.lblStress_3.TabIndex = 253
        Me.lblStress_3.Text = "stemxx"
        '
        'lblStress_2
        '
        Me.lblStress_2.AutoSize = True
        Me.lblStress_2.Location = New System.Drawing.Point(12, 227)
        Me.lblStress_2.Name = "lblStress_2"
        Me.lblStress_2.Size = New System.Drawing.Size(46, 13)
        Me.lblStress_2.TabIndex = 252
        Me.lblStress_2.Text = "flangexx"
        '
        'lblStress_1
        '
        Me.lblStress_1.AutoSize = True
        Me.lblStress_1.Location = New System.Drawing.Point(12, 206)
        Me.lblStress_1.Name = "lblStress_1"
        Me.lblStress_1.Size = New System.Drawing.Size(29, 13)
        Me.lblStress_1.TabIndex = 251
        Me.lblStress_1.Text = "Axial"
        '
        'lblStress_0
        '
        Me.lblStress_0.AutoSize = True
        Me.lblStress_0.Location = New System.Drawing.Point(6, 188)
        Me.lblStress_0.Name = "lblStress_0"
        Me.lblStress_0.Size = New System.Drawing.Size(117, 13)
        Me.lblStress_0.TabIndex = 250
        Me.lblStress_0.Text = "Section elastic stresses"
        '
        'cmdCalcDetails
        '
        Me.cmdCalcDetails.Location = New System.Drawing.Point(34, 349)
        Me.cmdCalcDetails.Name = "cmdCalcDetails"
        Me.cmdCalcDetails.Size = New System.Drawing.Size(156, 22)
        Me.cmdCalcDetails.TabIndex = 249
        Me.cmdCalcDetails.Text = "View calculation details"
        Me.cmdCalcDetails.UseVisualStyleBackColor = True
        '
        'lblCodeCheck_4
        '
        Me.lblCodeCheck_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_4.Location = New System.Drawing.Point(162, 42)
        Me.lblCodeCheck_4.Name = "lblCodeCheck_4"
        Me.lblCodeCheck_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_4.Size = New System.Drawing.Size(28, 16)
        Me.lblCodeCheck_4.TabIndex = 248
        Me.lblCodeCheck_4.Text = "4"
        '
        'lblCodeCheck_3
        '
        Me.lblCodeCheck_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_3.Location = New System.Drawing.Point(98, 42)
        Me.lblCodeCheck_3.Name = "lblCodeCheck_3"
        Me.lblCodeCheck_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_3.Size = New System.Drawing.Size(59, 16)
        Me.lblCodeCheck_3.TabIndex = 247
        Me.lblCodeCheck_3.Text = "3"
        Me.lblCodeCheck_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCodeCheck_2
        '
        Me.lblCodeCheck_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_2.Location = New System.Drawing.Point(55, 42)
        Me.lblCodeCheck_2.Name = "lblCodeCheck_2"
        Me.lblCodeCheck_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_2.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_2.TabIndex = 246
        Me.lblCodeCheck_2.Text = "2"
        '
        'lblCodeCheck_1
        '
        Me.lblCodeCheck_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_1.Location = New System.Drawing.Point(12, 42)
        Me.lblCodeCheck_1.Name = "lblCodeCheck_1"
        Me.lblCodeCheck_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_1.Size = New System.Drawing.Size(52, 16)
        Me.lblCodeCheck_1.TabIndex = 245
        Me.lblCodeCheck_1.Text = "1"
        '
        'lblCodeCheck_0
        '
        Me.lblCodeCheck_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_0.Location = New System.Drawing.Point(6, 24)
        Me.lblCodeCheck_0.Name = "lblCodeCheck_0"
        Me.lblCodeCheck_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_0.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_0.TabIndex = 244
        Me.lblCodeCheck_0.Text = "0"
        '
        'lblPass_Fail_3
        '
        Me.lblPass_Fail_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_3.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_3.Location = New System.Drawing.Point(201, 120)
        Me.lblPass_Fail_3.Name = "lblPass_Fail_3"
        Me.lblPass_Fail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_3.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_3.TabIndex = 243
        Me.lblPass_Fail_3.Text = "3"
        Me.lblPass_Fail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPass_Fail_1
        '
        Me.lblPass_Fail_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_1.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_1.Location = New System.Drawing.Point(201, 42)
        Me.lblPass_Fail_1.Name = "lblPass_Fail_1"
        Me.lblPass_Fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_1.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_1.TabIndex = 242
        Me.lblPass_Fail_1.Text = "1"
        Me.lblPass_Fail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPass_Fail_2
        '
        Me.lblPass_Fail_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_2.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_2.Location = New System.Drawing.Point(201, 81)
        Me.lblPass_Fail_2.Name = "lblPass_Fail_2"
        Me.lblPass_Fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_2.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_2.TabIndex = 241
        Me.lblPass_Fail_2.Text = "2"
        Me.lblPass_Fail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCodeCheck_9
        '
        Me.lblCodeCheck_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_9.Location = New System.Drawing.Point(162, 81)
        Me.lblCodeCheck_9.Name = "lblCodeCheck_9"
        Me.lblCodeCheck_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_9.Size = New System.Drawing.Size(28, 16)
        Me.lblCodeCheck_9.TabIndex = 240
        Me.lblCodeCheck_9.Text = "9"
        '
        'lblCodeCheck_8
        '
        Me.lblCodeCheck_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_8.Location = New System.Drawing.Point(120, 81)
        Me.lblCodeCheck_8.Name = "lblCodeCheck_8"
        Me.lblCodeCheck_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_8.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_8.TabIndex = 239
        Me.lblCodeCheck_8.Text = "8"
        '
        'lblCodeCheck_7
        '
        Me.lblCodeCheck_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_7.Location = New System.Drawing.Point(72, 81)
        Me.lblCodeCheck_7.Name = "lblCodeCheck_7"
        Me.lblCodeCheck_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_7.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_7.TabIndex = 238
        Me.lblCodeCheck_7.Text = "7"
        '
        'lblCodeCheck_6
        '
        Me.lblCodeCheck_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_6.Location = New System.Drawing.Point(12, 81)
        Me.lblCodeCheck_6.Name = "lblCodeCheck_6"
        Me.lblCodeCheck_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_6.Size = New System.Drawing.Size(55, 16)
        Me.lblCodeCheck_6.TabIndex = 237
        Me.lblCodeCheck_6.Text = "6"
        '
        'lblCodeCheck_5
        '
        Me.lblCodeCheck_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_5.Location = New System.Drawing.Point(6, 63)
        Me.lblCodeCheck_5.Name = "lblCodeCheck_5"
        Me.lblCodeCheck_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_5.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_5.TabIndex = 236
        Me.lblCodeCheck_5.Text = "5"
        '
        'lblCodeCheck_14
        '
        Me.lblCodeCheck_14.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_14.Location = New System.Drawing.Point(162, 120)
        Me.lblCodeCheck_14.Name = "lblCodeCheck_14"
        Me.lblCodeCheck_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_14.Size = New System.Drawing.Size(28, 16)
        Me.lblCodeCheck_14.TabIndex = 235
        Me.lblCodeCheck_14.Text = "14"
        '
        'lblCodeCheck_13
        '
        Me.lblCodeCheck_13.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_13.Location = New System.Drawing.Point(120, 120)
        Me.lblCodeCheck_13.Name = "lblCodeCheck_13"
        Me.lblCodeCheck_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_13.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_13.TabIndex = 234
        Me.lblCodeCheck_13.Text = "13"
        '
        'lblCodeCheck_12
        '
        Me.lblCodeCheck_12.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_12.Location = New System.Drawing.Point(72, 120)
        Me.lblCodeCheck_12.Name = "lblCodeCheck_12"
        Me.lblCodeCheck_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_12.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_12.TabIndex = 233
        Me.lblCodeCheck_12.Text = "12"
        '
        'lblCodeCheck_11
        '
        Me.lblCodeCheck_11.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_11.Location = New System.Drawing.Point(12, 120)
        Me.lblCodeCheck_11.Name = "lblCodeCheck_11"
        Me.lblCodeCheck_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_11.Size = New System.Drawing.Size(58, 16)
        Me.lblCodeCheck_11.TabIndex = 232
        Me.lblCodeCheck_11.Text = "11"
        '
        'lblCodeCheck_10
        '
        Me.lblCodeCheck_10.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_10.Location = New System.Drawing.Point(6, 102)
        Me.lblCodeCheck_10.Name = "lblCodeCheck_10"
        Me.lblCodeCheck_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_10.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_10.TabIndex = 231
        Me.lblCodeCheck_10.Text = "10"
        '
        'lblCodeCheck_15
        '
        Me.lblCodeCheck_15.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_15.Location = New System.Drawing.Point(6, 141)
        Me.lblCodeCheck_15.Name = "lblCodeCheck_15"
        Me.lblCodeCheck_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_15.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_15.TabIndex = 230
        Me.lblCodeCheck_15.Text = "15"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(735, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuPrintM
        '
        Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
        Me.mnuPrintM.Name = "mnuPrintM"
        Me.mnuPrintM.Size = New System.Drawing.Size(83, 20)
        Me.mnuPrintM.Text = "Print output"
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(143, 22)
        Me.mnuPrint.Text = "Print"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        Me.mnuPrintPreview.Size = New System.Drawing.Size(143, 22)
        Me.mnuPrintPreview.Text = "Print preview"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'frmAISC360_Tee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(735, 430)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmAISC360_Tee"
        Me.Text = "ANSI/AISC 360 Tee"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picPlot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIn_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtIn_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtIn_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtIn_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIn_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIn_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblDesignLoads As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblEffectiveLengths As System.Windows.Forms.Label
    Friend WithEvents txtIn_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblFy As System.Windows.Forms.Label
    Public WithEvents _lblLine_0 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optUnits_SI As System.Windows.Forms.RadioButton
    Friend WithEvents optUnits_US As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTeeIn_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTeeIn_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTeeIn_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTeeIn_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTeeSectionDims As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents picPlot As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_4 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_3 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_2 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_1 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_0 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_3 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_1 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_2 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_9 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_8 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_7 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_6 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_5 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_14 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_13 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_12 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_11 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_10 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_15 As System.Windows.Forms.Label
    Friend WithEvents lblSect_8 As System.Windows.Forms.Label
    Friend WithEvents lblS10 As System.Windows.Forms.Label
    Friend WithEvents lblSect_7 As System.Windows.Forms.Label
    Friend WithEvents lblSect_6 As System.Windows.Forms.Label
    Friend WithEvents lblS9 As System.Windows.Forms.Label
    Friend WithEvents lblS8 As System.Windows.Forms.Label
    Friend WithEvents lblS7 As System.Windows.Forms.Label
    Friend WithEvents lblSect_5 As System.Windows.Forms.Label
    Friend WithEvents lblS6 As System.Windows.Forms.Label
    Friend WithEvents lblSect_4 As System.Windows.Forms.Label
    Friend WithEvents lblS5 As System.Windows.Forms.Label
    Friend WithEvents lblSect_3 As System.Windows.Forms.Label
    Friend WithEvents lblS4 As System.Windows.Forms.Label
    Friend WithEvents lblSect_2 As System.Windows.Forms.Label
    Friend WithEvents lblS3 As System.Windows.Forms.Label
    Friend WithEvents lblSect_1 As System.Windows.Forms.Label
    Friend WithEvents lblS2 As System.Windows.Forms.Label
    Friend WithEvents lblSect_0 As System.Windows.Forms.Label
    Friend WithEvents lblS1 As System.Windows.Forms.Label
    Friend WithEvents lblS0 As System.Windows.Forms.Label
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents cmdCalcDetails As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblStress_3 As System.Windows.Forms.Label
    Friend WithEvents lblStress_2 As System.Windows.Forms.Label
    Friend WithEvents lblStress_1 As System.Windows.Forms.Label
    Friend WithEvents lblStress_0 As System.Windows.Forms.Label
    Friend WithEvents lblSect_10 As System.Windows.Forms.Label
    Friend WithEvents lblSect_9 As System.Windows.Forms.Label
    Friend WithEvents lblS13 As System.Windows.Forms.Label
    Friend WithEvents lblS12 As System.Windows.Forms.Label
    Friend WithEvents lblS11 As System.Windows.Forms.Label
End Class
