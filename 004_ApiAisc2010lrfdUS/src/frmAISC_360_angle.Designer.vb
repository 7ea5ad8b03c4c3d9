Partial Class frmAISC_360_angle
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAISC_360_angle))
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.lblE5_L2 = New System.Windows.Forms.Label
		Me.lblE5_L1 = New System.Windows.Forms.Label
		Me.txtE5_L2 = New System.Windows.Forms.TextBox
		Me.txtE5_L1 = New System.Windows.Forms.TextBox
		Me.chkE5_shortleg = New System.Windows.Forms.CheckBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.optE5_c = New System.Windows.Forms.RadioButton
		Me.optE5_b = New System.Windows.Forms.RadioButton
		Me.Label1 = New System.Windows.Forms.Label
		Me.optE5_a = New System.Windows.Forms.RadioButton
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.chkUseGeometricAxes = New System.Windows.Forms.CheckBox
		Me.txtF10_Cb = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtF10_L = New System.Windows.Forms.TextBox
		Me.lblF10_L = New System.Windows.Forms.Label
		Me.optF10_Rest_N = New System.Windows.Forms.RadioButton
		Me.optF10_Rest_M = New System.Windows.Forms.RadioButton
		Me.optF10_Rest_C = New System.Windows.Forms.RadioButton
		Me.txtFvv_X = New System.Windows.Forms.TextBox
		Me.txtMyy = New System.Windows.Forms.TextBox
		Me.txtMxx = New System.Windows.Forms.TextBox
		Me.txtPax = New System.Windows.Forms.TextBox
		Me.lblGen_3 = New System.Windows.Forms.Label
		Me.lblGen_2 = New System.Windows.Forms.Label
		Me.lblGen_1 = New System.Windows.Forms.Label
		Me.lblGen_0 = New System.Windows.Forms.Label
		Me.lblGeneral_0 = New System.Windows.Forms.Label
		Me.lblGeneral_1 = New System.Windows.Forms.Label
		Me.lblGeneral_7 = New System.Windows.Forms.Label
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.optUnits_0 = New System.Windows.Forms.RadioButton
		Me.optUnits_1 = New System.Windows.Forms.RadioButton
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblGen_4 = New System.Windows.Forms.Label
		Me.txtFvv_Y = New System.Windows.Forms.TextBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtFy = New System.Windows.Forms.TextBox
		Me.lstGrade = New System.Windows.Forms.ListBox
		Me.lblLine1 = New System.Windows.Forms.Label
		Me.lblGeneral_2 = New System.Windows.Forms.Label
		Me.lblGeneral_3 = New System.Windows.Forms.Label
		Me.lblSetFy = New System.Windows.Forms.Label
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.lblOut_20 = New System.Windows.Forms.Label
		Me.lblOut_21 = New System.Windows.Forms.Label
		Me.lblOut_22 = New System.Windows.Forms.Label
		Me.lblOut_23 = New System.Windows.Forms.Label
		Me.lblOut_24 = New System.Windows.Forms.Label
		Me.lblOut_25 = New System.Windows.Forms.Label
		Me.lblOut_26 = New System.Windows.Forms.Label
		Me.lblChapter_H_2 = New System.Windows.Forms.Label
		Me.lblOut_32 = New System.Windows.Forms.Label
		Me.lblOut_33 = New System.Windows.Forms.Label
		Me.lblOut_34 = New System.Windows.Forms.Label
		Me.lblOut_35 = New System.Windows.Forms.Label
		Me.lblOut_36 = New System.Windows.Forms.Label
		Me.lblOut_37 = New System.Windows.Forms.Label
		Me.lblOut_38 = New System.Windows.Forms.Label
		Me.lblChapter_H_3 = New System.Windows.Forms.Label
		Me.lblPassFail_12 = New System.Windows.Forms.Label
		Me.lblPassFail_13 = New System.Windows.Forms.Label
		Me.picConnexion_hidden = New System.Windows.Forms.PictureBox
		Me.lblShear2 = New System.Windows.Forms.Label
		Me.picSection = New System.Windows.Forms.PictureBox
		Me.lblResults_Fvy = New System.Windows.Forms.Label
		Me.lblPassFail_Fvy = New System.Windows.Forms.Label
		Me.cmdViewCalcs = New System.Windows.Forms.Button
		Me.lblGeneral_12 = New System.Windows.Forms.Label
		Me.lblShear1 = New System.Windows.Forms.Label
		Me.lblResults_Fvx = New System.Windows.Forms.Label
		Me.lblChapter_H = New System.Windows.Forms.Label
		Me.lblError = New System.Windows.Forms.Label
		Me.lblOut_12 = New System.Windows.Forms.Label
		Me.lblOut_13 = New System.Windows.Forms.Label
		Me.lblOut_14 = New System.Windows.Forms.Label
		Me.lblOut_15 = New System.Windows.Forms.Label
		Me.lblOut_16 = New System.Windows.Forms.Label
		Me.lblOut_17 = New System.Windows.Forms.Label
		Me.lblOut_18 = New System.Windows.Forms.Label
		Me.lblChapter_H_1 = New System.Windows.Forms.Label
		Me.lblPassFail_11 = New System.Windows.Forms.Label
		Me.lblPassFail_Fvx = New System.Windows.Forms.Label
		Me.lblGeneral_10 = New System.Windows.Forms.Label
		Me.lblGeneral_9 = New System.Windows.Forms.Label
		Me.lblGeneral_8 = New System.Windows.Forms.Label
		Me.lblGrade = New System.Windows.Forms.Label
		Me.lblSection = New System.Windows.Forms.Label
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.cboSection = New System.Windows.Forms.ComboBox
		Me.lstSections = New System.Windows.Forms.ListBox
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.cmdRun = New System.Windows.Forms.Button
		Me.txtUserData_2 = New System.Windows.Forms.TextBox
		Me.txtUserData_1 = New System.Windows.Forms.TextBox
		Me.txtUserData_0 = New System.Windows.Forms.TextBox
		Me.lblAngle_2 = New System.Windows.Forms.Label
		Me.lblAngle_1 = New System.Windows.Forms.Label
		Me.lblAngle_0 = New System.Windows.Forms.Label
		Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.lblShowFy = New System.Windows.Forms.Label
		Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
		Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintOutput = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.Frame3.SuspendLayout()
		CType(Me.picConnexion_hidden, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picSection, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.MenuStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.lblE5_L2)
		Me.GroupBox1.Controls.Add(Me.lblE5_L1)
		Me.GroupBox1.Controls.Add(Me.txtE5_L2)
		Me.GroupBox1.Controls.Add(Me.txtE5_L1)
		Me.GroupBox1.Controls.Add(Me.chkE5_shortleg)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.optE5_c)
		Me.GroupBox1.Controls.Add(Me.optE5_b)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Controls.Add(Me.optE5_a)
		Me.GroupBox1.Location = New System.Drawing.Point(254, 35)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(204, 194)
		Me.GroupBox1.TabIndex = 7
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = " E5. End conditions"
		'
		'lblE5_L2
		'
		Me.lblE5_L2.Location = New System.Drawing.Point(8, 164)
		Me.lblE5_L2.Name = "lblE5_L2"
		Me.lblE5_L2.Size = New System.Drawing.Size(83, 16)
		Me.lblE5_L2.TabIndex = 9
		Me.lblE5_L2.Text = "Length  L"
		'
		'lblE5_L1
		'
		Me.lblE5_L1.Location = New System.Drawing.Point(8, 141)
		Me.lblE5_L1.Name = "lblE5_L1"
		Me.lblE5_L1.Size = New System.Drawing.Size(83, 16)
		Me.lblE5_L1.TabIndex = 8
		Me.lblE5_L1.Text = "Length  L"
		'
		'txtE5_L2
		'
		Me.txtE5_L2.Location = New System.Drawing.Point(102, 164)
		Me.txtE5_L2.Name = "txtE5_L2"
		Me.txtE5_L2.Size = New System.Drawing.Size(68, 20)
		Me.txtE5_L2.TabIndex = 9
		'
		'txtE5_L1
		'
		Me.txtE5_L1.Location = New System.Drawing.Point(102, 138)
		Me.txtE5_L1.Name = "txtE5_L1"
		Me.txtE5_L1.Size = New System.Drawing.Size(68, 20)
		Me.txtE5_L1.TabIndex = 8
		'
		'chkE5_shortleg
		'
		Me.chkE5_shortleg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkE5_shortleg.Location = New System.Drawing.Point(8, 112)
		Me.chkE5_shortleg.Name = "chkE5_shortleg"
		Me.chkE5_shortleg.Size = New System.Drawing.Size(183, 25)
		Me.chkE5_shortleg.TabIndex = 50
		Me.chkE5_shortleg.TabStop = False
		Me.chkE5_shortleg.Text = "Connection is through shorter leg"
		Me.chkE5_shortleg.UseVisualStyleBackColor = True
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(14, 34)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(177, 55)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = "Note that if any moments are applied the program warns that possible transverse l" & _
			"oading is detected"
		'
		'optE5_c
		'
		Me.optE5_c.AutoSize = True
		Me.optE5_c.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optE5_c.Location = New System.Drawing.Point(143, 92)
		Me.optE5_c.Name = "optE5_c"
		Me.optE5_c.Size = New System.Drawing.Size(56, 17)
		Me.optE5_c.TabIndex = 30
		Me.optE5_c.Text = "E5. (c)"
		Me.optE5_c.UseVisualStyleBackColor = True
		'
		'optE5_b
		'
		Me.optE5_b.AutoSize = True
		Me.optE5_b.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optE5_b.Location = New System.Drawing.Point(78, 92)
		Me.optE5_b.Name = "optE5_b"
		Me.optE5_b.Size = New System.Drawing.Size(56, 17)
		Me.optE5_b.TabIndex = 2
		Me.optE5_b.Text = "E5. (b)"
		Me.optE5_b.UseVisualStyleBackColor = True
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(190, 18)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Select the compression end conditions"
		'
		'optE5_a
		'
		Me.optE5_a.AutoSize = True
		Me.optE5_a.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optE5_a.Location = New System.Drawing.Point(8, 92)
		Me.optE5_a.Name = "optE5_a"
		Me.optE5_a.Size = New System.Drawing.Size(56, 17)
		Me.optE5_a.TabIndex = 0
		Me.optE5_a.Text = "E5. (a)"
		Me.optE5_a.UseVisualStyleBackColor = True
		'
		'GroupBox2
		'
		Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox2.Controls.Add(Me.chkUseGeometricAxes)
		Me.GroupBox2.Controls.Add(Me.txtF10_Cb)
		Me.GroupBox2.Controls.Add(Me.Label3)
		Me.GroupBox2.Controls.Add(Me.txtF10_L)
		Me.GroupBox2.Controls.Add(Me.lblF10_L)
		Me.GroupBox2.Controls.Add(Me.optF10_Rest_N)
		Me.GroupBox2.Controls.Add(Me.optF10_Rest_M)
		Me.GroupBox2.Controls.Add(Me.optF10_Rest_C)
		Me.GroupBox2.Location = New System.Drawing.Point(254, 242)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(204, 198)
		Me.GroupBox2.TabIndex = 10
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "F10. Flexure"
		'
		'chkUseGeometricAxes
		'
		Me.chkUseGeometricAxes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkUseGeometricAxes.Location = New System.Drawing.Point(15, 120)
		Me.chkUseGeometricAxes.Name = "chkUseGeometricAxes"
		Me.chkUseGeometricAxes.Size = New System.Drawing.Size(176, 17)
		Me.chkUseGeometricAxes.TabIndex = 7
		Me.chkUseGeometricAxes.TabStop = False
		Me.chkUseGeometricAxes.Text = "Use geometric axes for F10"
		Me.chkUseGeometricAxes.UseVisualStyleBackColor = True
		'
		'txtF10_Cb
		'
		Me.txtF10_Cb.Location = New System.Drawing.Point(113, 147)
		Me.txtF10_Cb.Name = "txtF10_Cb"
		Me.txtF10_Cb.Size = New System.Drawing.Size(65, 20)
		Me.txtF10_Cb.TabIndex = 11
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(18, 150)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(79, 13)
		Me.Label3.TabIndex = 5
		Me.Label3.Text = "Cb   from (F1-1)"
		'
		'txtF10_L
		'
		Me.txtF10_L.Location = New System.Drawing.Point(113, 171)
		Me.txtF10_L.Name = "txtF10_L"
		Me.txtF10_L.Size = New System.Drawing.Size(65, 20)
		Me.txtF10_L.TabIndex = 12
		'
		'lblF10_L
		'
		Me.lblF10_L.Location = New System.Drawing.Point(18, 174)
		Me.lblF10_L.Name = "lblF10_L"
		Me.lblF10_L.Size = New System.Drawing.Size(98, 17)
		Me.lblF10_L.TabIndex = 3
		Me.lblF10_L.Text = "Unbraced L"
		'
		'optF10_Rest_N
		'
		Me.optF10_Rest_N.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optF10_Rest_N.Location = New System.Drawing.Point(15, 89)
		Me.optF10_Rest_N.Name = "optF10_Rest_N"
		Me.optF10_Rest_N.Size = New System.Drawing.Size(176, 24)
		Me.optF10_Rest_N.TabIndex = 60
		Me.optF10_Rest_N.Text = "No lateral-torsional restraint"
		Me.optF10_Rest_N.UseVisualStyleBackColor = True
		'
		'optF10_Rest_M
		'
		Me.optF10_Rest_M.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optF10_Rest_M.Location = New System.Drawing.Point(15, 53)
		Me.optF10_Rest_M.Name = "optF10_Rest_M"
		Me.optF10_Rest_M.Size = New System.Drawing.Size(176, 34)
		Me.optF10_Rest_M.TabIndex = 1
		Me.optF10_Rest_M.Text = "Lateral-torsional restraint at point of max moment only"
		Me.optF10_Rest_M.UseVisualStyleBackColor = True
		'
		'optF10_Rest_C
		'
		Me.optF10_Rest_C.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optF10_Rest_C.Location = New System.Drawing.Point(15, 16)
		Me.optF10_Rest_C.Name = "optF10_Rest_C"
		Me.optF10_Rest_C.Size = New System.Drawing.Size(176, 36)
		Me.optF10_Rest_C.TabIndex = 0
		Me.optF10_Rest_C.Text = "Angle has continuous lateral-torsional restraint"
		Me.optF10_Rest_C.UseVisualStyleBackColor = True
		'
		'txtFvv_X
		'
		Me.txtFvv_X.AcceptsReturn = True
		Me.txtFvv_X.BackColor = System.Drawing.SystemColors.Window
		Me.txtFvv_X.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFvv_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFvv_X.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFvv_X.Location = New System.Drawing.Point(158, 346)
		Me.txtFvv_X.MaxLength = 0
		Me.txtFvv_X.Name = "txtFvv_X"
		Me.txtFvv_X.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFvv_X.Size = New System.Drawing.Size(65, 20)
		Me.txtFvv_X.TabIndex = 5
		'
		'txtMyy
		'
		Me.txtMyy.AcceptsReturn = True
		Me.txtMyy.BackColor = System.Drawing.SystemColors.Window
		Me.txtMyy.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMyy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMyy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMyy.Location = New System.Drawing.Point(158, 301)
		Me.txtMyy.MaxLength = 0
		Me.txtMyy.Name = "txtMyy"
		Me.txtMyy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMyy.Size = New System.Drawing.Size(65, 20)
		Me.txtMyy.TabIndex = 4
		'
		'txtMxx
		'
		Me.txtMxx.AcceptsReturn = True
		Me.txtMxx.BackColor = System.Drawing.SystemColors.Window
		Me.txtMxx.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMxx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMxx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMxx.Location = New System.Drawing.Point(158, 257)
		Me.txtMxx.MaxLength = 0
		Me.txtMxx.Name = "txtMxx"
		Me.txtMxx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMxx.Size = New System.Drawing.Size(65, 20)
		Me.txtMxx.TabIndex = 3
		'
		'txtPax
		'
		Me.txtPax.AcceptsReturn = True
		Me.txtPax.BackColor = System.Drawing.SystemColors.Window
		Me.txtPax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPax.Location = New System.Drawing.Point(158, 214)
		Me.txtPax.MaxLength = 0
		Me.txtPax.Name = "txtPax"
		Me.txtPax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPax.Size = New System.Drawing.Size(65, 20)
		Me.txtPax.TabIndex = 2
		'
		'lblGen_3
		'
		Me.lblGen_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGen_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_3.Location = New System.Drawing.Point(15, 349)
		Me.lblGen_3.Name = "lblGen_3"
		Me.lblGen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_3.Size = New System.Drawing.Size(132, 17)
		Me.lblGen_3.TabIndex = 62
		Me.lblGen_3.Text = "Fx (on short leg)       (kN)"
		'
		'lblGen_2
		'
		Me.lblGen_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGen_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_2.Location = New System.Drawing.Point(16, 301)
		Me.lblGen_2.Name = "lblGen_2"
		Me.lblGen_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_2.Size = New System.Drawing.Size(136, 18)
		Me.lblGen_2.TabIndex = 61
		Me.lblGen_2.Text = "My-y                       (kNm)"
		'
		'lblGen_1
		'
		Me.lblGen_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGen_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_1.Location = New System.Drawing.Point(16, 257)
		Me.lblGen_1.Name = "lblGen_1"
		Me.lblGen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_1.Size = New System.Drawing.Size(141, 17)
		Me.lblGen_1.TabIndex = 60
		Me.lblGen_1.Text = "M x-x                       (kNm)"
		'
		'lblGen_0
		'
		Me.lblGen_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGen_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_0.Location = New System.Drawing.Point(16, 214)
		Me.lblGen_0.Name = "lblGen_0"
		Me.lblGen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_0.Size = New System.Drawing.Size(136, 29)
		Me.lblGen_0.TabIndex = 59
		Me.lblGen_0.Text = "Axial load                   (kN)     compression is +ve"
		'
		'lblGeneral_0
		'
		Me.lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_0.Location = New System.Drawing.Point(16, 277)
		Me.lblGeneral_0.Name = "lblGeneral_0"
		Me.lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_0.Size = New System.Drawing.Size(181, 18)
		Me.lblGeneral_0.TabIndex = 58
		Me.lblGeneral_0.Text = "+ve Mx puts point 1 in tension"
		'
		'lblGeneral_1
		'
		Me.lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_1.Location = New System.Drawing.Point(16, 321)
		Me.lblGeneral_1.Name = "lblGeneral_1"
		Me.lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_1.Size = New System.Drawing.Size(186, 18)
		Me.lblGeneral_1.TabIndex = 57
		Me.lblGeneral_1.Text = "+ve My puts point 1 in tension"
		'
		'lblGeneral_7
		'
		Me.lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_7.Location = New System.Drawing.Point(8, 192)
		Me.lblGeneral_7.Name = "lblGeneral_7"
		Me.lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_7.Size = New System.Drawing.Size(113, 17)
		Me.lblGeneral_7.TabIndex = 56
		Me.lblGeneral_7.Text = "Design loads"
		'
		'GroupBox3
		'
		Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox3.Controls.Add(Me.optUnits_0)
		Me.GroupBox3.Controls.Add(Me.optUnits_1)
		Me.GroupBox3.Controls.Add(Me.Label4)
		Me.GroupBox3.Controls.Add(Me.lblGen_4)
		Me.GroupBox3.Controls.Add(Me.txtFvv_Y)
		Me.GroupBox3.Controls.Add(Me.Label6)
		Me.GroupBox3.Controls.Add(Me.txtFy)
		Me.GroupBox3.Controls.Add(Me.lstGrade)
		Me.GroupBox3.Controls.Add(Me.lblLine1)
		Me.GroupBox3.Controls.Add(Me.lblGeneral_2)
		Me.GroupBox3.Controls.Add(Me.lblGeneral_3)
		Me.GroupBox3.Controls.Add(Me.lblSetFy)
		Me.GroupBox3.Controls.Add(Me.lblGeneral_7)
		Me.GroupBox3.Controls.Add(Me.lblGeneral_1)
		Me.GroupBox3.Controls.Add(Me.txtFvv_X)
		Me.GroupBox3.Controls.Add(Me.lblGeneral_0)
		Me.GroupBox3.Controls.Add(Me.txtMyy)
		Me.GroupBox3.Controls.Add(Me.lblGen_0)
		Me.GroupBox3.Controls.Add(Me.txtMxx)
		Me.GroupBox3.Controls.Add(Me.lblGen_1)
		Me.GroupBox3.Controls.Add(Me.txtPax)
		Me.GroupBox3.Controls.Add(Me.lblGen_2)
		Me.GroupBox3.Controls.Add(Me.lblGen_3)
		Me.GroupBox3.Location = New System.Drawing.Point(16, 35)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(238, 405)
		Me.GroupBox3.TabIndex = 1
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "General data"
		'
		'optUnits_0
		'
		Me.optUnits_0.BackColor = System.Drawing.SystemColors.Control
		Me.optUnits_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optUnits_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnits_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnits_0.Location = New System.Drawing.Point(14, 37)
		Me.optUnits_0.Name = "optUnits_0"
		Me.optUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnits_0.Size = New System.Drawing.Size(151, 20)
		Me.optUnits_0.TabIndex = 55
		Me.optUnits_0.Text = "US (kips, inches)"
		Me.optUnits_0.UseVisualStyleBackColor = False
		'
		'optUnits_1
		'
		Me.optUnits_1.BackColor = System.Drawing.SystemColors.Control
		Me.optUnits_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optUnits_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnits_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnits_1.Location = New System.Drawing.Point(14, 58)
		Me.optUnits_1.Name = "optUnits_1"
		Me.optUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnits_1.Size = New System.Drawing.Size(151, 17)
		Me.optUnits_1.TabIndex = 127
		Me.optUnits_1.Text = "SI (mm, MPa, kN, kNm)"
		Me.optUnits_1.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(14, 21)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(67, 15)
		Me.Label4.TabIndex = 129
		Me.Label4.Text = "Units"
		'
		'lblGen_4
		'
		Me.lblGen_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGen_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_4.Location = New System.Drawing.Point(15, 376)
		Me.lblGen_4.Name = "lblGen_4"
		Me.lblGen_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_4.Size = New System.Drawing.Size(132, 17)
		Me.lblGen_4.TabIndex = 133
		Me.lblGen_4.Text = "Fy (on long leg)       (kN)"
		'
		'txtFvv_Y
		'
		Me.txtFvv_Y.AcceptsReturn = True
		Me.txtFvv_Y.BackColor = System.Drawing.SystemColors.Window
		Me.txtFvv_Y.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFvv_Y.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFvv_Y.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFvv_Y.Location = New System.Drawing.Point(158, 373)
		Me.txtFvv_Y.MaxLength = 0
		Me.txtFvv_Y.Name = "txtFvv_Y"
		Me.txtFvv_Y.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFvv_Y.Size = New System.Drawing.Size(65, 20)
		Me.txtFvv_Y.TabIndex = 6
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Black
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(11, 183)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(216, 2)
		Me.Label6.TabIndex = 131
		Me.Label6.Text = "Label2"
		'
		'txtFy
		'
		Me.txtFy.AcceptsReturn = True
		Me.txtFy.BackColor = System.Drawing.SystemColors.Window
		Me.txtFy.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFy.Location = New System.Drawing.Point(174, 155)
		Me.txtFy.MaxLength = 0
		Me.txtFy.Name = "txtFy"
		Me.txtFy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFy.Size = New System.Drawing.Size(49, 20)
		Me.txtFy.TabIndex = 123
		Me.txtFy.TabStop = False
		'
		'lstGrade
		'
		Me.lstGrade.BackColor = System.Drawing.SystemColors.Window
		Me.lstGrade.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstGrade.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstGrade.Location = New System.Drawing.Point(143, 92)
		Me.lstGrade.Name = "lstGrade"
		Me.lstGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstGrade.Size = New System.Drawing.Size(82, 56)
		Me.lstGrade.TabIndex = 122
		Me.lstGrade.TabStop = False
		'
		'lblLine1
		'
		Me.lblLine1.BackColor = System.Drawing.Color.Black
		Me.lblLine1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLine1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine1.Location = New System.Drawing.Point(15, 86)
		Me.lblLine1.Name = "lblLine1"
		Me.lblLine1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine1.Size = New System.Drawing.Size(216, 2)
		Me.lblLine1.TabIndex = 130
		Me.lblLine1.Text = "Label2"
		'
		'lblGeneral_2
		'
		Me.lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_2.Location = New System.Drawing.Point(20, 110)
		Me.lblGeneral_2.Name = "lblGeneral_2"
		Me.lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_2.Size = New System.Drawing.Size(101, 17)
		Me.lblGeneral_2.TabIndex = 126
		Me.lblGeneral_2.Text = "Steel grade "
		'
		'lblGeneral_3
		'
		Me.lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_3.Location = New System.Drawing.Point(20, 137)
		Me.lblGeneral_3.Name = "lblGeneral_3"
		Me.lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_3.Size = New System.Drawing.Size(41, 13)
		Me.lblGeneral_3.TabIndex = 125
		Me.lblGeneral_3.Text = "OR"
		'
		'lblSetFy
		'
		Me.lblSetFy.BackColor = System.Drawing.SystemColors.Control
		Me.lblSetFy.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSetFy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSetFy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblSetFy.Location = New System.Drawing.Point(20, 158)
		Me.lblSetFy.Name = "lblSetFy"
		Me.lblSetFy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSetFy.Size = New System.Drawing.Size(148, 15)
		Me.lblSetFy.TabIndex = 124
		Me.lblSetFy.Text = "Set Fy yourself (MPa)"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.lblOut_20)
		Me.Frame3.Controls.Add(Me.lblOut_21)
		Me.Frame3.Controls.Add(Me.lblOut_22)
		Me.Frame3.Controls.Add(Me.lblOut_23)
		Me.Frame3.Controls.Add(Me.lblOut_24)
		Me.Frame3.Controls.Add(Me.lblOut_25)
		Me.Frame3.Controls.Add(Me.lblOut_26)
		Me.Frame3.Controls.Add(Me.lblChapter_H_2)
		Me.Frame3.Controls.Add(Me.lblOut_32)
		Me.Frame3.Controls.Add(Me.lblOut_33)
		Me.Frame3.Controls.Add(Me.lblOut_34)
		Me.Frame3.Controls.Add(Me.lblOut_35)
		Me.Frame3.Controls.Add(Me.lblOut_36)
		Me.Frame3.Controls.Add(Me.lblOut_37)
		Me.Frame3.Controls.Add(Me.lblOut_38)
		Me.Frame3.Controls.Add(Me.lblChapter_H_3)
		Me.Frame3.Controls.Add(Me.lblPassFail_12)
		Me.Frame3.Controls.Add(Me.lblPassFail_13)
		Me.Frame3.Controls.Add(Me.picConnexion_hidden)
		Me.Frame3.Controls.Add(Me.lblShear2)
		Me.Frame3.Controls.Add(Me.picSection)
		Me.Frame3.Controls.Add(Me.lblResults_Fvy)
		Me.Frame3.Controls.Add(Me.lblPassFail_Fvy)
		Me.Frame3.Controls.Add(Me.cmdViewCalcs)
		Me.Frame3.Controls.Add(Me.lblGeneral_12)
		Me.Frame3.Controls.Add(Me.lblShear1)
		Me.Frame3.Controls.Add(Me.lblResults_Fvx)
		Me.Frame3.Controls.Add(Me.lblChapter_H)
		Me.Frame3.Controls.Add(Me.lblError)
		Me.Frame3.Controls.Add(Me.lblOut_12)
		Me.Frame3.Controls.Add(Me.lblOut_13)
		Me.Frame3.Controls.Add(Me.lblOut_14)
		Me.Frame3.Controls.Add(Me.lblOut_15)
		Me.Frame3.Controls.Add(Me.lblOut_16)
		Me.Frame3.Controls.Add(Me.lblOut_17)
		Me.Frame3.Controls.Add(Me.lblOut_18)
		Me.Frame3.Controls.Add(Me.lblChapter_H_1)
		Me.Frame3.Controls.Add(Me.lblPassFail_11)
		Me.Frame3.Controls.Add(Me.lblPassFail_Fvx)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(674, 35)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(270, 405)
		Me.Frame3.TabIndex = 63
		Me.Frame3.TabStop = False
		Me.Frame3.Text = " Code check results "
		'
		'lblOut_20
		'
		Me.lblOut_20.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_20.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_20.Location = New System.Drawing.Point(57, 134)
		Me.lblOut_20.Name = "lblOut_20"
		Me.lblOut_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_20.Size = New System.Drawing.Size(33, 16)
		Me.lblOut_20.TabIndex = 160
		Me.lblOut_20.Text = " "
		Me.lblOut_20.Visible = False
		'
		'lblOut_21
		'
		Me.lblOut_21.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_21.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_21.Location = New System.Drawing.Point(93, 134)
		Me.lblOut_21.Name = "lblOut_21"
		Me.lblOut_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_21.Size = New System.Drawing.Size(10, 16)
		Me.lblOut_21.TabIndex = 159
		Me.lblOut_21.Text = "+"
		Me.lblOut_21.Visible = False
		'
		'lblOut_22
		'
		Me.lblOut_22.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_22.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_22.Location = New System.Drawing.Point(106, 134)
		Me.lblOut_22.Name = "lblOut_22"
		Me.lblOut_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_22.Size = New System.Drawing.Size(33, 16)
		Me.lblOut_22.TabIndex = 158
		Me.lblOut_22.Text = " "
		Me.lblOut_22.Visible = False
		'
		'lblOut_23
		'
		Me.lblOut_23.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_23.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_23.Location = New System.Drawing.Point(142, 134)
		Me.lblOut_23.Name = "lblOut_23"
		Me.lblOut_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_23.Size = New System.Drawing.Size(10, 16)
		Me.lblOut_23.TabIndex = 157
		Me.lblOut_23.Text = "+"
		Me.lblOut_23.Visible = False
		'
		'lblOut_24
		'
		Me.lblOut_24.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_24.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_24.Location = New System.Drawing.Point(157, 134)
		Me.lblOut_24.Name = "lblOut_24"
		Me.lblOut_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_24.Size = New System.Drawing.Size(33, 16)
		Me.lblOut_24.TabIndex = 156
		Me.lblOut_24.Text = " "
		Me.lblOut_24.Visible = False
		'
		'lblOut_25
		'
		Me.lblOut_25.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_25.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_25.Location = New System.Drawing.Point(193, 134)
		Me.lblOut_25.Name = "lblOut_25"
		Me.lblOut_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_25.Size = New System.Drawing.Size(10, 16)
		Me.lblOut_25.TabIndex = 155
		Me.lblOut_25.Text = "="
		Me.lblOut_25.Visible = False
		'
		'lblOut_26
		'
		Me.lblOut_26.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_26.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_26.Location = New System.Drawing.Point(205, 134)
		Me.lblOut_26.Name = "lblOut_26"
		Me.lblOut_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_26.Size = New System.Drawing.Size(33, 16)
		Me.lblOut_26.TabIndex = 154
		Me.lblOut_26.Text = " "
		Me.lblOut_26.Visible = False
		'
		'lblChapter_H_2
		'
		Me.lblChapter_H_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblChapter_H_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChapter_H_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChapter_H_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblChapter_H_2.Location = New System.Drawing.Point(6, 134)
		Me.lblChapter_H_2.Name = "lblChapter_H_2"
		Me.lblChapter_H_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChapter_H_2.Size = New System.Drawing.Size(49, 16)
		Me.lblChapter_H_2.TabIndex = 153
		Me.lblChapter_H_2.Text = "Point 2"
		Me.lblChapter_H_2.Visible = False
		'
		'lblOut_32
		'
		Me.lblOut_32.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_32.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_32.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_32.Location = New System.Drawing.Point(57, 156)
		Me.lblOut_32.Name = "lblOut_32"
		Me.lblOut_32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_32.Size = New System.Drawing.Size(33, 16)
		Me.lblOut_32.TabIndex = 150
		Me.lblOut_32.Text = " "
		Me.lblOut_32.Visible = False
		'
		'lblOut_33
		'
		Me.lblOut_33.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_33.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_33.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_33.Location = New System.Drawing.Point(93, 156)
		Me.lblOut_33.Name = "lblOut_33"
		Me.lblOut_33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_33.Size = New System.Drawing.Size(10, 16)
		Me.lblOut_33.TabIndex = 149
		Me.lblOut_33.Text = "+"
		Me.lblOut_33.Visible = False
		'
		'lblOut_34
		'
		Me.lblOut_34.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_34.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_34.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_34.Location = New System.Drawing.Point(106, 156)
		Me.lblOut_34.Name = "lblOut_34"
		Me.lblOut_34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_34.Size = New System.Drawing.Size(33, 16)
		Me.lblOut_34.TabIndex = 148
		Me.lblOut_34.Text = " "
		Me.lblOut_34.Visible = False
		'
		'lblOut_35
		'
		Me.lblOut_35.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_35.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_35.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_35.Location = New System.Drawing.Point(142, 156)
		Me.lblOut_35.Name = "lblOut_35"
		Me.lblOut_35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_35.Size = New System.Drawing.Size(10, 16)
		Me.lblOut_35.TabIndex = 147
		Me.lblOut_35.Text = "+"
		Me.lblOut_35.Visible = False
		'
		'lblOut_36
		'
		Me.lblOut_36.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_36.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_36.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_36.Location = New System.Drawing.Point(157, 156)
		Me.lblOut_36.Name = "lblOut_36"
		Me.lblOut_36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_36.Size = New System.Drawing.Size(33, 16)
		Me.lblOut_36.TabIndex = 146
		Me.lblOut_36.Text = " "
		Me.lblOut_36.Visible = False
		'
		'lblOut_37
		'
		Me.lblOut_37.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_37.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_37.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_37.Location = New System.Drawing.Point(193, 156)
		Me.lblOut_37.Name = "lblOut_37"
		Me.lblOut_37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_37.Size = New System.Drawing.Size(10, 16)
		Me.lblOut_37.TabIndex = 145
		Me.lblOut_37.Text = "="
		Me.lblOut_37.Visible = False
		'
		'lblOut_38
		'
		Me.lblOut_38.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_38.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_38.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_38.Location = New System.Drawing.Point(205, 156)
		Me.lblOut_38.Name = "lblOut_38"
		Me.lblOut_38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_38.Size = New System.Drawing.Size(33, 16)
		Me.lblOut_38.TabIndex = 144
		Me.lblOut_38.Text = " "
		Me.lblOut_38.Visible = False
		'
		'lblChapter_H_3
		'
		Me.lblChapter_H_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblChapter_H_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChapter_H_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChapter_H_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblChapter_H_3.Location = New System.Drawing.Point(6, 157)
		Me.lblChapter_H_3.Name = "lblChapter_H_3"
		Me.lblChapter_H_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChapter_H_3.Size = New System.Drawing.Size(47, 16)
		Me.lblChapter_H_3.TabIndex = 143
		Me.lblChapter_H_3.Text = "Point 3"
		Me.lblChapter_H_3.Visible = False
		'
		'lblPassFail_12
		'
		Me.lblPassFail_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblPassFail_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPassFail_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_12.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_12.Location = New System.Drawing.Point(243, 134)
		Me.lblPassFail_12.Name = "lblPassFail_12"
		Me.lblPassFail_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_12.Size = New System.Drawing.Size(13, 13)
		Me.lblPassFail_12.TabIndex = 142
		Me.lblPassFail_12.Text = " "
		Me.lblPassFail_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblPassFail_12.Visible = False
		'
		'lblPassFail_13
		'
		Me.lblPassFail_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblPassFail_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPassFail_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_13.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_13.Location = New System.Drawing.Point(243, 156)
		Me.lblPassFail_13.Name = "lblPassFail_13"
		Me.lblPassFail_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_13.Size = New System.Drawing.Size(13, 13)
		Me.lblPassFail_13.TabIndex = 141
		Me.lblPassFail_13.Text = " "
		Me.lblPassFail_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblPassFail_13.Visible = False
		'
		'picConnexion_hidden
		'
		Me.picConnexion_hidden.Image = CType(resources.GetObject("picConnexion_hidden.Image"), System.Drawing.Image)
		Me.picConnexion_hidden.Location = New System.Drawing.Point(85, 248)
		Me.picConnexion_hidden.Name = "picConnexion_hidden"
		Me.picConnexion_hidden.Size = New System.Drawing.Size(157, 108)
		Me.picConnexion_hidden.TabIndex = 140
		Me.picConnexion_hidden.TabStop = False
		Me.picConnexion_hidden.Visible = False
		'
		'lblShear2
		'
		Me.lblShear2.BackColor = System.Drawing.SystemColors.Control
		Me.lblShear2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShear2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblShear2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblShear2.Location = New System.Drawing.Point(8, 60)
		Me.lblShear2.Name = "lblShear2"
		Me.lblShear2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShear2.Size = New System.Drawing.Size(70, 17)
		Me.lblShear2.TabIndex = 124
		Me.lblShear2.Text = "Fvy/Fv.cy"
		Me.lblShear2.Visible = False
		'
		'picSection
		'
		Me.picSection.BackColor = System.Drawing.Color.White
		Me.picSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picSection.Cursor = System.Windows.Forms.Cursors.Default
		Me.picSection.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picSection.Image = CType(resources.GetObject("picSection.Image"), System.Drawing.Image)
		Me.picSection.Location = New System.Drawing.Point(34, 233)
		Me.picSection.Name = "picSection"
		Me.picSection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picSection.Size = New System.Drawing.Size(189, 134)
		Me.picSection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picSection.TabIndex = 130
		Me.picSection.TabStop = False
		'
		'lblResults_Fvy
		'
		Me.lblResults_Fvy.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults_Fvy.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults_Fvy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblResults_Fvy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblResults_Fvy.Location = New System.Drawing.Point(90, 60)
		Me.lblResults_Fvy.Name = "lblResults_Fvy"
		Me.lblResults_Fvy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults_Fvy.Size = New System.Drawing.Size(45, 17)
		Me.lblResults_Fvy.TabIndex = 123
		Me.lblResults_Fvy.Text = "0"
		Me.lblResults_Fvy.Visible = False
		'
		'lblPassFail_Fvy
		'
		Me.lblPassFail_Fvy.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblPassFail_Fvy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPassFail_Fvy.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_Fvy.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_Fvy.Location = New System.Drawing.Point(243, 62)
		Me.lblPassFail_Fvy.Name = "lblPassFail_Fvy"
		Me.lblPassFail_Fvy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_Fvy.Size = New System.Drawing.Size(13, 13)
		Me.lblPassFail_Fvy.TabIndex = 122
		Me.lblPassFail_Fvy.Text = " "
		Me.lblPassFail_Fvy.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblPassFail_Fvy.Visible = False
		'
		'cmdViewCalcs
		'
		Me.cmdViewCalcs.Enabled = False
		Me.cmdViewCalcs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdViewCalcs.Location = New System.Drawing.Point(15, 372)
		Me.cmdViewCalcs.Name = "cmdViewCalcs"
		Me.cmdViewCalcs.Size = New System.Drawing.Size(237, 27)
		Me.cmdViewCalcs.TabIndex = 121
		Me.cmdViewCalcs.Text = "View calculation details"
		Me.cmdViewCalcs.UseVisualStyleBackColor = True
		'
		'lblGeneral_12
		'
		Me.lblGeneral_12.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_12.Location = New System.Drawing.Point(8, 22)
		Me.lblGeneral_12.Name = "lblGeneral_12"
		Me.lblGeneral_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_12.Size = New System.Drawing.Size(252, 15)
		Me.lblGeneral_12.TabIndex = 98
		Me.lblGeneral_12.Text = "Chapter G. Shear"
		Me.lblGeneral_12.Visible = False
		'
		'lblShear1
		'
		Me.lblShear1.BackColor = System.Drawing.SystemColors.Control
		Me.lblShear1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShear1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblShear1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblShear1.Location = New System.Drawing.Point(8, 40)
		Me.lblShear1.Name = "lblShear1"
		Me.lblShear1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShear1.Size = New System.Drawing.Size(70, 17)
		Me.lblShear1.TabIndex = 97
		Me.lblShear1.Text = "Fvx/Fv.cx"
		Me.lblShear1.Visible = False
		'
		'lblResults_Fvx
		'
		Me.lblResults_Fvx.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults_Fvx.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults_Fvx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblResults_Fvx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblResults_Fvx.Location = New System.Drawing.Point(90, 40)
		Me.lblResults_Fvx.Name = "lblResults_Fvx"
		Me.lblResults_Fvx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults_Fvx.Size = New System.Drawing.Size(45, 17)
		Me.lblResults_Fvx.TabIndex = 96
		Me.lblResults_Fvx.Text = "0"
		Me.lblResults_Fvx.Visible = False
		'
		'lblChapter_H
		'
		Me.lblChapter_H.AccessibleDescription = "l"
		Me.lblChapter_H.BackColor = System.Drawing.SystemColors.Control
		Me.lblChapter_H.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChapter_H.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChapter_H.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblChapter_H.Location = New System.Drawing.Point(6, 91)
		Me.lblChapter_H.Name = "lblChapter_H"
		Me.lblChapter_H.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChapter_H.Size = New System.Drawing.Size(255, 18)
		Me.lblChapter_H.TabIndex = 95
		Me.lblChapter_H.Text = "Chapter H (using w, z for x, y)"
		Me.lblChapter_H.Visible = False
		'
		'lblError
		'
		Me.lblError.BackColor = System.Drawing.SystemColors.Control
		Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblError.ForeColor = System.Drawing.Color.White
		Me.lblError.Location = New System.Drawing.Point(12, 186)
		Me.lblError.Name = "lblError"
		Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblError.Size = New System.Drawing.Size(244, 28)
		Me.lblError.TabIndex = 94
		Me.lblError.Text = " "
		Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblOut_12
		'
		Me.lblOut_12.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_12.Location = New System.Drawing.Point(57, 114)
		Me.lblOut_12.Name = "lblOut_12"
		Me.lblOut_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_12.Size = New System.Drawing.Size(33, 16)
		Me.lblOut_12.TabIndex = 92
		Me.lblOut_12.Text = " "
		Me.lblOut_12.Visible = False
		'
		'lblOut_13
		'
		Me.lblOut_13.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_13.Location = New System.Drawing.Point(93, 114)
		Me.lblOut_13.Name = "lblOut_13"
		Me.lblOut_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_13.Size = New System.Drawing.Size(10, 16)
		Me.lblOut_13.TabIndex = 91
		Me.lblOut_13.Text = "+"
		Me.lblOut_13.Visible = False
		'
		'lblOut_14
		'
		Me.lblOut_14.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_14.Location = New System.Drawing.Point(106, 114)
		Me.lblOut_14.Name = "lblOut_14"
		Me.lblOut_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_14.Size = New System.Drawing.Size(33, 16)
		Me.lblOut_14.TabIndex = 90
		Me.lblOut_14.Text = " "
		Me.lblOut_14.Visible = False
		'
		'lblOut_15
		'
		Me.lblOut_15.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_15.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_15.Location = New System.Drawing.Point(142, 114)
		Me.lblOut_15.Name = "lblOut_15"
		Me.lblOut_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_15.Size = New System.Drawing.Size(10, 16)
		Me.lblOut_15.TabIndex = 89
		Me.lblOut_15.Text = "+"
		Me.lblOut_15.Visible = False
		'
		'lblOut_16
		'
		Me.lblOut_16.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_16.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_16.Location = New System.Drawing.Point(157, 114)
		Me.lblOut_16.Name = "lblOut_16"
		Me.lblOut_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_16.Size = New System.Drawing.Size(33, 16)
		Me.lblOut_16.TabIndex = 88
		Me.lblOut_16.Text = " "
		Me.lblOut_16.Visible = False
		'
		'lblOut_17
		'
		Me.lblOut_17.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_17.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_17.Location = New System.Drawing.Point(193, 114)
		Me.lblOut_17.Name = "lblOut_17"
		Me.lblOut_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_17.Size = New System.Drawing.Size(10, 16)
		Me.lblOut_17.TabIndex = 87
		Me.lblOut_17.Text = "="
		Me.lblOut_17.Visible = False
		'
		'lblOut_18
		'
		Me.lblOut_18.BackColor = System.Drawing.SystemColors.Control
		Me.lblOut_18.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOut_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOut_18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOut_18.Location = New System.Drawing.Point(205, 114)
		Me.lblOut_18.Name = "lblOut_18"
		Me.lblOut_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOut_18.Size = New System.Drawing.Size(33, 16)
		Me.lblOut_18.TabIndex = 86
		Me.lblOut_18.Text = " "
		Me.lblOut_18.Visible = False
		'
		'lblChapter_H_1
		'
		Me.lblChapter_H_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblChapter_H_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChapter_H_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChapter_H_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblChapter_H_1.Location = New System.Drawing.Point(6, 114)
		Me.lblChapter_H_1.Name = "lblChapter_H_1"
		Me.lblChapter_H_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChapter_H_1.Size = New System.Drawing.Size(47, 16)
		Me.lblChapter_H_1.TabIndex = 78
		Me.lblChapter_H_1.Text = "(H2-1)"
		Me.lblChapter_H_1.Visible = False
		'
		'lblPassFail_11
		'
		Me.lblPassFail_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblPassFail_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPassFail_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_11.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_11.Location = New System.Drawing.Point(243, 114)
		Me.lblPassFail_11.Name = "lblPassFail_11"
		Me.lblPassFail_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_11.Size = New System.Drawing.Size(13, 13)
		Me.lblPassFail_11.TabIndex = 59
		Me.lblPassFail_11.Text = " "
		Me.lblPassFail_11.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblPassFail_11.Visible = False
		'
		'lblPassFail_Fvx
		'
		Me.lblPassFail_Fvx.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblPassFail_Fvx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPassFail_Fvx.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_Fvx.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_Fvx.Location = New System.Drawing.Point(243, 40)
		Me.lblPassFail_Fvx.Name = "lblPassFail_Fvx"
		Me.lblPassFail_Fvx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_Fvx.Size = New System.Drawing.Size(13, 13)
		Me.lblPassFail_Fvx.TabIndex = 55
		Me.lblPassFail_Fvx.Text = " "
		Me.lblPassFail_Fvx.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblPassFail_Fvx.Visible = False
		'
		'lblGeneral_10
		'
		Me.lblGeneral_10.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_10.Location = New System.Drawing.Point(23, 336)
		Me.lblGeneral_10.Name = "lblGeneral_10"
		Me.lblGeneral_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_10.Size = New System.Drawing.Size(50, 17)
		Me.lblGeneral_10.TabIndex = 136
		Me.lblGeneral_10.Text = "Section"
		'
		'lblGeneral_9
		'
		Me.lblGeneral_9.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_9.Location = New System.Drawing.Point(23, 359)
		Me.lblGeneral_9.Name = "lblGeneral_9"
		Me.lblGeneral_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_9.Size = New System.Drawing.Size(41, 14)
		Me.lblGeneral_9.TabIndex = 135
		Me.lblGeneral_9.Text = "Grade"
		'
		'lblGeneral_8
		'
		Me.lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_8.Location = New System.Drawing.Point(125, 359)
		Me.lblGeneral_8.Name = "lblGeneral_8"
		Me.lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_8.Size = New System.Drawing.Size(23, 14)
		Me.lblGeneral_8.TabIndex = 134
		Me.lblGeneral_8.Text = "Fy "
		'
		'lblGrade
		'
		Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
		Me.lblGrade.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGrade.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGrade.Location = New System.Drawing.Point(68, 359)
		Me.lblGrade.Name = "lblGrade"
		Me.lblGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGrade.Size = New System.Drawing.Size(43, 13)
		Me.lblGrade.TabIndex = 132
		Me.lblGrade.Text = " "
		'
		'lblSection
		'
		Me.lblSection.BackColor = System.Drawing.SystemColors.Control
		Me.lblSection.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSection.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblSection.Location = New System.Drawing.Point(74, 336)
		Me.lblSection.Name = "lblSection"
		Me.lblSection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSection.Size = New System.Drawing.Size(115, 16)
		Me.lblSection.TabIndex = 129
		Me.lblSection.Text = " "
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Location = New System.Drawing.Point(17, 19)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(191, 289)
		Me.TabControl1.TabIndex = 139
		'
		'TabPage1
		'
		Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.TabPage1.Controls.Add(Me.cboSection)
		Me.TabPage1.Controls.Add(Me.lstSections)
		Me.TabPage1.Location = New System.Drawing.Point(4, 22)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(183, 263)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Standard"
		'
		'cboSection
		'
		Me.cboSection.FormattingEnabled = True
		Me.cboSection.Location = New System.Drawing.Point(1, 3)
		Me.cboSection.Name = "cboSection"
		Me.cboSection.Size = New System.Drawing.Size(179, 21)
		Me.cboSection.TabIndex = 1
		Me.cboSection.Text = "British"
		'
		'lstSections
		'
		Me.lstSections.FormattingEnabled = True
		Me.lstSections.Location = New System.Drawing.Point(-1, 25)
		Me.lstSections.Name = "lstSections"
		Me.lstSections.Size = New System.Drawing.Size(183, 238)
		Me.lstSections.TabIndex = 0
		'
		'TabPage2
		'
		Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.TabPage2.Controls.Add(Me.cmdRun)
		Me.TabPage2.Controls.Add(Me.txtUserData_2)
		Me.TabPage2.Controls.Add(Me.txtUserData_1)
		Me.TabPage2.Controls.Add(Me.txtUserData_0)
		Me.TabPage2.Controls.Add(Me.lblAngle_2)
		Me.TabPage2.Controls.Add(Me.lblAngle_1)
		Me.TabPage2.Controls.Add(Me.lblAngle_0)
		Me.TabPage2.Location = New System.Drawing.Point(4, 22)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(183, 263)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "User"
		'
		'cmdRun
		'
		Me.cmdRun.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRun.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRun.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRun.Location = New System.Drawing.Point(50, 116)
		Me.cmdRun.Name = "cmdRun"
		Me.cmdRun.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRun.Size = New System.Drawing.Size(83, 21)
		Me.cmdRun.TabIndex = 31
		Me.cmdRun.Text = "Code check"
		Me.cmdRun.UseVisualStyleBackColor = True
		'
		'txtUserData_2
		'
		Me.txtUserData_2.AcceptsReturn = True
		Me.txtUserData_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtUserData_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUserData_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUserData_2.Location = New System.Drawing.Point(99, 75)
		Me.txtUserData_2.MaxLength = 0
		Me.txtUserData_2.Name = "txtUserData_2"
		Me.txtUserData_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUserData_2.Size = New System.Drawing.Size(65, 20)
		Me.txtUserData_2.TabIndex = 27
		'
		'txtUserData_1
		'
		Me.txtUserData_1.AcceptsReturn = True
		Me.txtUserData_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtUserData_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUserData_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUserData_1.Location = New System.Drawing.Point(99, 53)
		Me.txtUserData_1.MaxLength = 0
		Me.txtUserData_1.Name = "txtUserData_1"
		Me.txtUserData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUserData_1.Size = New System.Drawing.Size(65, 20)
		Me.txtUserData_1.TabIndex = 26
		'
		'txtUserData_0
		'
		Me.txtUserData_0.AcceptsReturn = True
		Me.txtUserData_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtUserData_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUserData_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUserData_0.Location = New System.Drawing.Point(99, 31)
		Me.txtUserData_0.MaxLength = 0
		Me.txtUserData_0.Name = "txtUserData_0"
		Me.txtUserData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUserData_0.Size = New System.Drawing.Size(65, 20)
		Me.txtUserData_0.TabIndex = 25
		'
		'lblAngle_2
		'
		Me.lblAngle_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblAngle_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAngle_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblAngle_2.Location = New System.Drawing.Point(20, 78)
		Me.lblAngle_2.Name = "lblAngle_2"
		Me.lblAngle_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAngle_2.Size = New System.Drawing.Size(77, 17)
		Me.lblAngle_2.TabIndex = 30
		Me.lblAngle_2.Text = "T   mm"
		'
		'lblAngle_1
		'
		Me.lblAngle_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblAngle_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAngle_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblAngle_1.Location = New System.Drawing.Point(20, 56)
		Me.lblAngle_1.Name = "lblAngle_1"
		Me.lblAngle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAngle_1.Size = New System.Drawing.Size(77, 17)
		Me.lblAngle_1.TabIndex = 29
		Me.lblAngle_1.Text = "B (<=D) mm"
		'
		'lblAngle_0
		'
		Me.lblAngle_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblAngle_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAngle_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblAngle_0.Location = New System.Drawing.Point(20, 34)
		Me.lblAngle_0.Name = "lblAngle_0"
		Me.lblAngle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAngle_0.Size = New System.Drawing.Size(77, 17)
		Me.lblAngle_0.TabIndex = 28
		Me.lblAngle_0.Text = "D (>=B) mm"
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.lblShowFy)
		Me.GroupBox4.Controls.Add(Me.lblSection)
		Me.GroupBox4.Controls.Add(Me.TabControl1)
		Me.GroupBox4.Controls.Add(Me.lblGrade)
		Me.GroupBox4.Controls.Add(Me.lblGeneral_10)
		Me.GroupBox4.Controls.Add(Me.lblGeneral_8)
		Me.GroupBox4.Controls.Add(Me.lblGeneral_9)
		Me.GroupBox4.Location = New System.Drawing.Point(458, 35)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(216, 405)
		Me.GroupBox4.TabIndex = 140
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Section"
		'
		'lblShowFy
		'
		Me.lblShowFy.BackColor = System.Drawing.SystemColors.Control
		Me.lblShowFy.Location = New System.Drawing.Point(154, 359)
		Me.lblShowFy.Name = "lblShowFy"
		Me.lblShowFy.Size = New System.Drawing.Size(45, 14)
		Me.lblShowFy.TabIndex = 140
		'
		'MenuStrip1
		'
		Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.mnuPrintOutput})
		Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
		Me.MenuStrip1.Name = "MenuStrip1"
		Me.MenuStrip1.Size = New System.Drawing.Size(947, 24)
		Me.MenuStrip1.TabIndex = 141
		Me.MenuStrip1.Text = "MenuStrip1"
		'
		'FileToolStripMenuItem
		'
		Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.mnuExit})
		Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
		Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
		Me.FileToolStripMenuItem.Text = "File"
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(89, 6)
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.Size = New System.Drawing.Size(92, 22)
		Me.mnuExit.Text = "Exit"
		'
		'mnuPrintOutput
		'
		Me.mnuPrintOutput.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
		Me.mnuPrintOutput.Name = "mnuPrintOutput"
		Me.mnuPrintOutput.Size = New System.Drawing.Size(83, 20)
		Me.mnuPrintOutput.Text = "Print output"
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
		'frmAISC_360_angle
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(947, 452)
		Me.Controls.Add(Me.GroupBox4)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.GroupBox3)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.MenuStrip1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MainMenuStrip = Me.MenuStrip1
		Me.Name = "frmAISC_360_angle"
		Me.Text = "Form1"
		Me.GroupBox1.ResumeLayout(false)
		Me.GroupBox1.PerformLayout
		Me.GroupBox2.ResumeLayout(false)
		Me.GroupBox2.PerformLayout
		Me.GroupBox3.ResumeLayout(false)
		Me.GroupBox3.PerformLayout
		Me.Frame3.ResumeLayout(false)
		Me.Frame3.PerformLayout
		CType(Me.picConnexion_hidden, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.picSection, System.ComponentModel.ISupportInitialize).EndInit
		Me.TabControl1.ResumeLayout(false)
		Me.TabPage1.ResumeLayout(false)
		Me.TabPage2.ResumeLayout(false)
		Me.TabPage2.PerformLayout
		Me.GroupBox4.ResumeLayout(false)
		Me.MenuStrip1.ResumeLayout(false)
		Me.MenuStrip1.PerformLayout
		Me.ResumeLayout(false)
		Me.PerformLayout

End Sub
#End Region 
End Class
