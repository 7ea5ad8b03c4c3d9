Partial Class frmMain_117
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain_117))
		Me.fraUserSDOF.Controls.Add(pnlForce)
		Me.fraUserSDOF.Controls.Add(optF_Useforce)
		Me.fraUserSDOF.Controls.Add(optF_Useblast)
		Me.fraUserSDOF.Controls.Add(txtUserSDOF_0)
		Me.fraUserSDOF.Controls.Add(txtUserSDOF_1)
		Me.fraUserSDOF.Controls.Add(txtUserSDOF_2)
		Me.fraUserSDOF.Controls.Add(txtUserSDOF_3)
		Me.fraUserSDOF.Controls.Add(txtUserSDOF_4)
		Me.fraUserSDOF.Controls.Add(txtUserSDOF_5)
		Me.fraUserSDOF.Controls.Add(_lblUserSDOF_0)
		Me.fraUserSDOF.Controls.Add(_lblUserSDOF_1)
		Me.fraUserSDOF.Controls.Add(_lblUserSDOF_2)
		Me.fraUserSDOF.Controls.Add(_lblUserSDOF_3)
		Me.fraUserSDOF.Controls.Add(_lblUserSDOF_4)
		Me.fraUserSDOF.Controls.Add(lblUserSDOFerror)
		Me.fraUserSDOF.Controls.Add(_lblUserSDOF_5)
		Me.fraUserSDOF.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.fraUserSDOF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraUserSDOF.Location = New System.Drawing.Point(293, 261)
		Me.fraUserSDOF.Name = "fraUserSDOF"
		Me.fraUserSDOF.Padding = New System.Windows.Forms.Padding(0)
		Me.fraUserSDOF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraUserSDOF.Size = New System.Drawing.Size(433, 197)
		Me.fraUserSDOF.TabIndex = 132
		Me.fraUserSDOF.TabStop = False
		Me.fraUserSDOF.Text = "User SDOF oscillator "
		Me.fraUserSDOF.Visible = False
		Me.cmdUserSDOF.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUserSDOF.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUserSDOF.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdUserSDOF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUserSDOF.Location = New System.Drawing.Point(183, 110)
		Me.cmdUserSDOF.Name = "cmdUserSDOF"
		Me.cmdUserSDOF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUserSDOF.Size = New System.Drawing.Size(88, 40)
		Me.cmdUserSDOF.TabIndex = 133
		Me.cmdUserSDOF.Text = "Apply SDOF data and run"
		Me.cmdUserSDOF.UseVisualStyleBackColor = False
		Me.lblSDOFperiod.AutoSize = True
		Me.lblSDOFperiod.Location = New System.Drawing.Point(9, 169)
		Me.lblSDOFperiod.Name = "lblSDOFperiod"
		Me.lblSDOFperiod.Size = New System.Drawing.Size(91, 13)
		Me.lblSDOFperiod.TabIndex = 166
		Me.lblSDOFperiod.Text = "SDOF period (s) ="
		Me.pnlForce.Controls.Add(lblForcingWarning)
		Me.pnlForce.Controls.Add(txtForceT)
		Me.pnlForce.Controls.Add(lblForceT)
		Me.pnlForce.Controls.Add(txtForceF)
		Me.pnlForce.Controls.Add(lblForceF)
		Me.pnlForce.Location = New System.Drawing.Point(266, 105)
		Me.pnlForce.Name = "pnlForce"
		Me.pnlForce.Size = New System.Drawing.Size(157, 89)
		Me.pnlForce.TabIndex = 165
		Me.lblForcingWarning.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.lblForcingWarning.Location = New System.Drawing.Point(3, 53)
		Me.lblForcingWarning.Name = "lblForcingWarning"
		Me.lblForcingWarning.Size = New System.Drawing.Size(150, 30)
		Me.lblForcingWarning.TabIndex = 169
		Me.txtForceT.Location = New System.Drawing.Point(91, 30)
		Me.txtForceT.Name = "txtForceT"
		Me.txtForceT.Size = New System.Drawing.Size(62, 20)
		Me.txtForceT.TabIndex = 168
		Me.lblForceT.AutoSize = True
		Me.lblForceT.Location = New System.Drawing.Point(34, 33)
		Me.lblForceT.Name = "lblForceT"
		Me.lblForceT.Size = New System.Drawing.Size(51, 13)
		Me.lblForceT.TabIndex = 167
		Me.lblForceT.Text = "Period (s)"
		Me.txtForceF.Location = New System.Drawing.Point(91, 5)
		Me.txtForceF.Name = "txtForceF"
		Me.txtForceF.Size = New System.Drawing.Size(62, 20)
		Me.txtForceF.TabIndex = 166
		Me.lblForceF.AutoSize = True
		Me.lblForceF.Location = New System.Drawing.Point(34, 8)
		Me.lblForceF.Name = "lblForceF"
		Me.lblForceF.Size = New System.Drawing.Size(42, 13)
		Me.lblForceF.TabIndex = 165
		Me.lblForceF.Text = "F  (kN) "
		Me.optF_Useforce.Location = New System.Drawing.Point(294, 55)
		Me.optF_Useforce.Name = "optF_Useforce"
		Me.optF_Useforce.Size = New System.Drawing.Size(129, 40)
		Me.optF_Useforce.TabIndex = 160
		Me.optF_Useforce.Text = "Use a forcing function P(t)=F.Sin(w.t)"
		Me.optF_Useforce.UseVisualStyleBackColor = True
		Me.optF_Useblast.Checked = True
		Me.optF_Useblast.Location = New System.Drawing.Point(294, 18)
		Me.optF_Useblast.Name = "optF_Useblast"
		Me.optF_Useblast.Size = New System.Drawing.Size(129, 34)
		Me.optF_Useblast.TabIndex = 159
		Me.optF_Useblast.TabStop = True
		Me.optF_Useblast.Text = "Use the Blast loading time history"
		Me.optF_Useblast.UseVisualStyleBackColor = True
		Me.txtUserSDOF_0.AcceptsReturn = True
		Me.txtUserSDOF_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtUserSDOF_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUserSDOF_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUserSDOF_0.Location = New System.Drawing.Point(120, 21)
		Me.txtUserSDOF_0.MaxLength = 0
		Me.txtUserSDOF_0.Name = "txtUserSDOF_0"
		Me.txtUserSDOF_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUserSDOF_0.Size = New System.Drawing.Size(55, 20)
		Me.txtUserSDOF_0.TabIndex = 153
		Me.txtUserSDOF_1.AcceptsReturn = True
		Me.txtUserSDOF_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtUserSDOF_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUserSDOF_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUserSDOF_1.Location = New System.Drawing.Point(120, 42)
		Me.txtUserSDOF_1.MaxLength = 0
		Me.txtUserSDOF_1.Name = "txtUserSDOF_1"
		Me.txtUserSDOF_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUserSDOF_1.Size = New System.Drawing.Size(55, 20)
		Me.txtUserSDOF_1.TabIndex = 154
		Me.txtUserSDOF_2.AcceptsReturn = True
		Me.txtUserSDOF_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtUserSDOF_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUserSDOF_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUserSDOF_2.Location = New System.Drawing.Point(120, 63)
		Me.txtUserSDOF_2.MaxLength = 0
		Me.txtUserSDOF_2.Name = "txtUserSDOF_2"
		Me.txtUserSDOF_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUserSDOF_2.Size = New System.Drawing.Size(55, 20)
		Me.txtUserSDOF_2.TabIndex = 155
		Me.txtUserSDOF_3.AcceptsReturn = True
		Me.txtUserSDOF_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtUserSDOF_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUserSDOF_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUserSDOF_3.Location = New System.Drawing.Point(120, 84)
		Me.txtUserSDOF_3.MaxLength = 0
		Me.txtUserSDOF_3.Name = "txtUserSDOF_3"
		Me.txtUserSDOF_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUserSDOF_3.Size = New System.Drawing.Size(55, 20)
		Me.txtUserSDOF_3.TabIndex = 156
		Me.txtUserSDOF_4.AcceptsReturn = True
		Me.txtUserSDOF_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtUserSDOF_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUserSDOF_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUserSDOF_4.Location = New System.Drawing.Point(120, 105)
		Me.txtUserSDOF_4.MaxLength = 0
		Me.txtUserSDOF_4.Name = "txtUserSDOF_4"
		Me.txtUserSDOF_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUserSDOF_4.Size = New System.Drawing.Size(55, 20)
		Me.txtUserSDOF_4.TabIndex = 157
		Me.txtUserSDOF_5.AcceptsReturn = True
		Me.txtUserSDOF_5.BackColor = System.Drawing.SystemColors.Window
		Me.txtUserSDOF_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUserSDOF_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUserSDOF_5.Location = New System.Drawing.Point(120, 134)
		Me.txtUserSDOF_5.MaxLength = 0
		Me.txtUserSDOF_5.Name = "txtUserSDOF_5"
		Me.txtUserSDOF_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUserSDOF_5.Size = New System.Drawing.Size(55, 20)
		Me.txtUserSDOF_5.TabIndex = 158
		Me._lblUserSDOF_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblUserSDOF_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblUserSDOF_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblUserSDOF_0.Location = New System.Drawing.Point(9, 24)
		Me._lblUserSDOF_0.Name = "_lblUserSDOF_0"
		Me._lblUserSDOF_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblUserSDOF_0.Size = New System.Drawing.Size(91, 16)
		Me._lblUserSDOF_0.TabIndex = 140
		Me._lblUserSDOF_0.Text = "Mass             (kg)"
		Me._lblUserSDOF_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblUserSDOF_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblUserSDOF_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblUserSDOF_1.Location = New System.Drawing.Point(9, 45)
		Me._lblUserSDOF_1.Name = "_lblUserSDOF_1"
		Me._lblUserSDOF_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblUserSDOF_1.Size = New System.Drawing.Size(105, 14)
		Me._lblUserSDOF_1.TabIndex = 139
		Me._lblUserSDOF_1.Text = "Stiffness  k   (N/m)"
		Me._lblUserSDOF_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblUserSDOF_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblUserSDOF_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblUserSDOF_2.Location = New System.Drawing.Point(9, 66)
		Me._lblUserSDOF_2.Name = "_lblUserSDOF_2"
		Me._lblUserSDOF_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblUserSDOF_2.Size = New System.Drawing.Size(91, 16)
		Me._lblUserSDOF_2.TabIndex = 138
		Me._lblUserSDOF_2.Text = "Damping ratio (%)"
		Me._lblUserSDOF_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblUserSDOF_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblUserSDOF_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblUserSDOF_3.Location = New System.Drawing.Point(9, 87)
		Me._lblUserSDOF_3.Name = "_lblUserSDOF_3"
		Me._lblUserSDOF_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblUserSDOF_3.Size = New System.Drawing.Size(105, 17)
		Me._lblUserSDOF_3.TabIndex = 137
		Me._lblUserSDOF_3.Text = "Yield force (+ve) (N)"
		Me._lblUserSDOF_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblUserSDOF_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblUserSDOF_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblUserSDOF_4.Location = New System.Drawing.Point(9, 108)
		Me._lblUserSDOF_4.Name = "_lblUserSDOF_4"
		Me._lblUserSDOF_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblUserSDOF_4.Size = New System.Drawing.Size(105, 17)
		Me._lblUserSDOF_4.TabIndex = 136
		Me._lblUserSDOF_4.Text = "Yield force (-ve) (N)"
		Me.lblUserSDOFerror.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.lblUserSDOFerror.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUserSDOFerror.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUserSDOFerror.ForeColor = System.Drawing.Color.White
		Me.lblUserSDOFerror.Location = New System.Drawing.Point(180, 21)
		Me.lblUserSDOFerror.Name = "lblUserSDOFerror"
		Me.lblUserSDOFerror.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUserSDOFerror.Size = New System.Drawing.Size(94, 74)
		Me.lblUserSDOFerror.TabIndex = 135
		Me.lblUserSDOFerror.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblUserSDOF_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblUserSDOF_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblUserSDOF_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblUserSDOF_5.Location = New System.Drawing.Point(9, 129)
		Me._lblUserSDOF_5.Name = "_lblUserSDOF_5"
		Me._lblUserSDOF_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblUserSDOF_5.Size = New System.Drawing.Size(117, 28)
		Me._lblUserSDOF_5.TabIndex = 134
		Me._lblUserSDOF_5.Text = "time step (s) (optional)  leave blank for default"
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(txtLoadF_5)
		Me.Frame1.Controls.Add(txtLoadT_5)
		Me.Frame1.Controls.Add(picLoadHistory)
		Me.Frame1.Controls.Add(txtLoadF_4)
		Me.Frame1.Controls.Add(txtLoadT_4)
		Me.Frame1.Controls.Add(txtLoadT_1)
		Me.Frame1.Controls.Add(txtLoadF_1)
		Me.Frame1.Controls.Add(txtLoadT_2)
		Me.Frame1.Controls.Add(txtLoadF_2)
		Me.Frame1.Controls.Add(txtLoadT_3)
		Me.Frame1.Controls.Add(txtLoadF_3)
		Me.Frame1.Controls.Add(cmdLoadingHistory)
		Me.Frame1.Controls.Add(_lblLoad_7)
		Me.Frame1.Controls.Add(_lblLoad_0)
		Me.Frame1.Controls.Add(_lblLoad_1)
		Me.Frame1.Controls.Add(_lblLoad_2)
		Me.Frame1.Controls.Add(_lblLoad_3)
		Me.Frame1.Controls.Add(_lblLoad_4)
		Me.Frame1.Controls.Add(_lblLoad_5)
		Me.Frame1.Controls.Add(_lblLoad_6)
		Me.Frame1.Controls.Add(lblProceed)
		Me.Frame1.Controls.Add(lblErrorLoading)
		Me.Frame1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(9, 9)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(412, 241)
		Me.Frame1.TabIndex = 109
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Blast loading time-history "
		Me.txtLoadF_5.AcceptsReturn = True
		Me.txtLoadF_5.BackColor = System.Drawing.SystemColors.Window
		Me.txtLoadF_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLoadF_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLoadF_5.Location = New System.Drawing.Point(99, 116)
		Me.txtLoadF_5.MaxLength = 0
		Me.txtLoadF_5.Name = "txtLoadF_5"
		Me.txtLoadF_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLoadF_5.Size = New System.Drawing.Size(73, 20)
		Me.txtLoadF_5.TabIndex = 121
		Me.txtLoadT_5.AcceptsReturn = True
		Me.txtLoadT_5.BackColor = System.Drawing.SystemColors.Window
		Me.txtLoadT_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLoadT_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLoadT_5.Location = New System.Drawing.Point(24, 116)
		Me.txtLoadT_5.MaxLength = 0
		Me.txtLoadT_5.Name = "txtLoadT_5"
		Me.txtLoadT_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLoadT_5.Size = New System.Drawing.Size(73, 20)
		Me.txtLoadT_5.TabIndex = 120
		Me.picLoadHistory.BackColor = System.Drawing.Color.White
		Me.picLoadHistory.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picLoadHistory.Cursor = System.Windows.Forms.Cursors.Default
		Me.picLoadHistory.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picLoadHistory.Image = CType(resources.GetObject("picLoadHistory.Image"), System.Drawing.Image)
		Me.picLoadHistory.Location = New System.Drawing.Point(187, 16)
		Me.picLoadHistory.Name = "picLoadHistory"
		Me.picLoadHistory.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picLoadHistory.Size = New System.Drawing.Size(211, 211)
		Me.picLoadHistory.TabIndex = 111
		Me.picLoadHistory.TabStop = False
		Me.txtLoadF_4.AcceptsReturn = True
		Me.txtLoadF_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtLoadF_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLoadF_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLoadF_4.Location = New System.Drawing.Point(99, 96)
		Me.txtLoadF_4.MaxLength = 0
		Me.txtLoadF_4.Name = "txtLoadF_4"
		Me.txtLoadF_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLoadF_4.Size = New System.Drawing.Size(73, 20)
		Me.txtLoadF_4.TabIndex = 119
		Me.txtLoadT_4.AcceptsReturn = True
		Me.txtLoadT_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtLoadT_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLoadT_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLoadT_4.Location = New System.Drawing.Point(24, 96)
		Me.txtLoadT_4.MaxLength = 0
		Me.txtLoadT_4.Name = "txtLoadT_4"
		Me.txtLoadT_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLoadT_4.Size = New System.Drawing.Size(73, 20)
		Me.txtLoadT_4.TabIndex = 118
		Me.txtLoadT_1.AcceptsReturn = True
		Me.txtLoadT_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtLoadT_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLoadT_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLoadT_1.Location = New System.Drawing.Point(24, 36)
		Me.txtLoadT_1.MaxLength = 0
		Me.txtLoadT_1.Name = "txtLoadT_1"
		Me.txtLoadT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLoadT_1.Size = New System.Drawing.Size(73, 20)
		Me.txtLoadT_1.TabIndex = 112
		Me.txtLoadT_1.Text = "0"
		Me.txtLoadF_1.AcceptsReturn = True
		Me.txtLoadF_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtLoadF_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLoadF_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLoadF_1.Location = New System.Drawing.Point(99, 36)
		Me.txtLoadF_1.MaxLength = 0
		Me.txtLoadF_1.Name = "txtLoadF_1"
		Me.txtLoadF_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLoadF_1.Size = New System.Drawing.Size(73, 20)
		Me.txtLoadF_1.TabIndex = 113
		Me.txtLoadF_1.Text = "0"
		Me.txtLoadT_2.AcceptsReturn = True
		Me.txtLoadT_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtLoadT_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLoadT_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLoadT_2.Location = New System.Drawing.Point(24, 56)
		Me.txtLoadT_2.MaxLength = 0
		Me.txtLoadT_2.Name = "txtLoadT_2"
		Me.txtLoadT_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLoadT_2.Size = New System.Drawing.Size(73, 20)
		Me.txtLoadT_2.TabIndex = 114
		Me.txtLoadT_2.Text = "0.1"
		Me.txtLoadF_2.AcceptsReturn = True
		Me.txtLoadF_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtLoadF_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLoadF_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLoadF_2.Location = New System.Drawing.Point(99, 56)
		Me.txtLoadF_2.MaxLength = 0
		Me.txtLoadF_2.Name = "txtLoadF_2"
		Me.txtLoadF_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLoadF_2.Size = New System.Drawing.Size(73, 20)
		Me.txtLoadF_2.TabIndex = 115
		Me.txtLoadF_2.Text = "0"
		Me.txtLoadT_3.AcceptsReturn = True
		Me.txtLoadT_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtLoadT_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLoadT_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLoadT_3.Location = New System.Drawing.Point(24, 76)
		Me.txtLoadT_3.MaxLength = 0
		Me.txtLoadT_3.Name = "txtLoadT_3"
		Me.txtLoadT_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLoadT_3.Size = New System.Drawing.Size(73, 20)
		Me.txtLoadT_3.TabIndex = 116
		Me.txtLoadT_3.Text = "0.2"
		Me.txtLoadF_3.AcceptsReturn = True
		Me.txtLoadF_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtLoadF_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLoadF_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLoadF_3.Location = New System.Drawing.Point(99, 76)
		Me.txtLoadF_3.MaxLength = 0
		Me.txtLoadF_3.Name = "txtLoadF_3"
		Me.txtLoadF_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLoadF_3.Size = New System.Drawing.Size(73, 20)
		Me.txtLoadF_3.TabIndex = 117
		Me.txtLoadF_3.Text = "0"
		Me.cmdLoadingHistory.BackColor = System.Drawing.SystemColors.Control
		Me.cmdLoadingHistory.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdLoadingHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdLoadingHistory.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLoadingHistory.Location = New System.Drawing.Point(9, 206)
		Me.cmdLoadingHistory.Name = "cmdLoadingHistory"
		Me.cmdLoadingHistory.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLoadingHistory.Size = New System.Drawing.Size(136, 22)
		Me.cmdLoadingHistory.TabIndex = 110
		Me.cmdLoadingHistory.Text = "Apply loading history"
		Me.cmdLoadingHistory.UseVisualStyleBackColor = False
		Me._lblLoad_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblLoad_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLoad_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLoad_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLoad_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLoad_7.Location = New System.Drawing.Point(6, 116)
		Me._lblLoad_7.Name = "_lblLoad_7"
		Me._lblLoad_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLoad_7.Size = New System.Drawing.Size(19, 19)
		Me._lblLoad_7.TabIndex = 131
		Me._lblLoad_7.Text = "5"
		Me._lblLoad_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblLoad_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblLoad_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLoad_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLoad_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLoad_0.Location = New System.Drawing.Point(24, 18)
		Me._lblLoad_0.Name = "_lblLoad_0"
		Me._lblLoad_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLoad_0.Size = New System.Drawing.Size(73, 19)
		Me._lblLoad_0.TabIndex = 130
		Me._lblLoad_0.Text = "Time t (s)"
		Me._lblLoad_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblLoad_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblLoad_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLoad_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLoad_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLoad_1.Location = New System.Drawing.Point(99, 18)
		Me._lblLoad_1.Name = "_lblLoad_1"
		Me._lblLoad_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLoad_1.Size = New System.Drawing.Size(73, 19)
		Me._lblLoad_1.TabIndex = 129
		Me._lblLoad_1.Text = "Force F (kN)"
		Me._lblLoad_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblLoad_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblLoad_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLoad_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLoad_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLoad_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLoad_2.Location = New System.Drawing.Point(6, 36)
		Me._lblLoad_2.Name = "_lblLoad_2"
		Me._lblLoad_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLoad_2.Size = New System.Drawing.Size(19, 18)
		Me._lblLoad_2.TabIndex = 128
		Me._lblLoad_2.Text = "1"
		Me._lblLoad_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblLoad_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblLoad_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLoad_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLoad_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLoad_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLoad_3.Location = New System.Drawing.Point(6, 56)
		Me._lblLoad_3.Name = "_lblLoad_3"
		Me._lblLoad_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLoad_3.Size = New System.Drawing.Size(19, 18)
		Me._lblLoad_3.TabIndex = 127
		Me._lblLoad_3.Text = "2"
		Me._lblLoad_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblLoad_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblLoad_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLoad_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLoad_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLoad_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLoad_4.Location = New System.Drawing.Point(6, 76)
		Me._lblLoad_4.Name = "_lblLoad_4"
		Me._lblLoad_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLoad_4.Size = New System.Drawing.Size(19, 19)
		Me._lblLoad_4.TabIndex = 126
		Me._lblLoad_4.Text = "3"
		Me._lblLoad_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblLoad_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblLoad_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLoad_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLoad_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLoad_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLoad_5.Location = New System.Drawing.Point(6, 96)
		Me._lblLoad_5.Name = "_lblLoad_5"
		Me._lblLoad_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLoad_5.Size = New System.Drawing.Size(19, 19)
		Me._lblLoad_5.TabIndex = 125
		Me._lblLoad_5.Text = "4"
		Me._lblLoad_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblLoad_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblLoad_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLoad_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLoad_6.Location = New System.Drawing.Point(6, 145)
		Me._lblLoad_6.Name = "_lblLoad_6"
		Me._lblLoad_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLoad_6.Size = New System.Drawing.Size(172, 52)
		Me._lblLoad_6.TabIndex = 124
		Me._lblLoad_6.Text = "Use as many of the 5 time, load data points as necessary to describe the loading " & _
		"time history. LEAVE UNUSED CELLS BLANK."
		Me.lblProceed.BackColor = System.Drawing.SystemColors.Window
		Me.lblProceed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblProceed.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProceed.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblProceed.Location = New System.Drawing.Point(6, 162)
		Me.lblProceed.Name = "lblProceed"
		Me.lblProceed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProceed.Size = New System.Drawing.Size(154, 19)
		Me.lblProceed.TabIndex = 123
		Me.lblProceed.Text = "Now select 'Structure data' tab"
		Me.lblProceed.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblErrorLoading.BackColor = System.Drawing.SystemColors.Control
		Me.lblErrorLoading.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblErrorLoading.ForeColor = System.Drawing.Color.White
		Me.lblErrorLoading.Location = New System.Drawing.Point(192, 132)
		Me.lblErrorLoading.Name = "lblErrorLoading"
		Me.lblErrorLoading.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblErrorLoading.Size = New System.Drawing.Size(133, 23)
		Me.lblErrorLoading.TabIndex = 122
		Me.lblErrorLoading.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblErrorProceed.BackColor = System.Drawing.SystemColors.Control
		Me.lblErrorProceed.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblErrorProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblErrorProceed.ForeColor = System.Drawing.Color.White
		Me.lblErrorProceed.Location = New System.Drawing.Point(441, 261)
		Me.lblErrorProceed.Name = "lblErrorProceed"
		Me.lblErrorProceed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblErrorProceed.Size = New System.Drawing.Size(181, 28)
		Me.lblErrorProceed.TabIndex = 160
		Me.lblErrorProceed.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblInfo.BackColor = System.Drawing.SystemColors.Control
		Me.lblInfo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblInfo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInfo.Location = New System.Drawing.Point(9, 261)
		Me.lblInfo.Name = "lblInfo"
		Me.lblInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblInfo.Size = New System.Drawing.Size(259, 110)
		Me.lblInfo.TabIndex = 151
		Me.lblInfo.Text = "Label1"
		Me.SSTabMain_TabPage1.Controls.Add(_frageneral_9)
		Me.SSTabMain_TabPage1.Location = New System.Drawing.Point(4, 28)
		Me.SSTabMain_TabPage1.Name = "SSTabMain_TabPage1"
		Me.SSTabMain_TabPage1.Size = New System.Drawing.Size(781, 489)
		Me.SSTabMain_TabPage1.TabIndex = 1
		Me.SSTabMain_TabPage1.Text = "Structure data"
		Me._frageneral_9.BackColor = System.Drawing.SystemColors.Control
		Me._frageneral_9.Controls.Add(_frageneral_3)
		Me._frageneral_9.Controls.Add(cmdApplyStructureData)
		Me._frageneral_9.Controls.Add(_frageneral_5)
		Me._frageneral_9.Controls.Add(_frageneral_2)
		Me._frageneral_9.Controls.Add(_frageneral_4)
		Me._frageneral_9.Controls.Add(SSTabSection)
		Me._frageneral_9.Controls.Add(lblErrorStructure)
		Me._frageneral_9.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me._frageneral_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frageneral_9.Location = New System.Drawing.Point(3, 3)
		Me._frageneral_9.Name = "_frageneral_9"
		Me._frageneral_9.Padding = New System.Windows.Forms.Padding(0)
		Me._frageneral_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frageneral_9.Size = New System.Drawing.Size(773, 382)
		Me._frageneral_9.TabIndex = 45
		Me._frageneral_9.TabStop = False
		Me._frageneral_3.BackColor = System.Drawing.SystemColors.Control
		Me._frageneral_3.Controls.Add(optMass_3)
		Me._frageneral_3.Controls.Add(optMass_0)
		Me._frageneral_3.Controls.Add(optMass_1)
		Me._frageneral_3.Controls.Add(optMass_2)
		Me._frageneral_3.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me._frageneral_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frageneral_3.Location = New System.Drawing.Point(204, 9)
		Me._frageneral_3.Name = "_frageneral_3"
		Me._frageneral_3.Padding = New System.Windows.Forms.Padding(0)
		Me._frageneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frageneral_3.Size = New System.Drawing.Size(103, 181)
		Me._frageneral_3.TabIndex = 72
		Me._frageneral_3.TabStop = False
		Me._frageneral_3.Text = "Mass distribution "
		Me.optMass_3.Appearance = System.Windows.Forms.Appearance.Button
		Me.optMass_3.BackColor = System.Drawing.SystemColors.Control
		Me.optMass_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMass_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMass_3.Image = CType(resources.GetObject("optMass_3.Image"), System.Drawing.Image)
		Me.optMass_3.Location = New System.Drawing.Point(12, 72)
		Me.optMass_3.Name = "optMass_3"
		Me.optMass_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMass_3.Size = New System.Drawing.Size(80, 53)
		Me.optMass_3.TabIndex = 292
		Me.optMass_3.TabStop = True
		Me.optMass_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optMass_3.UseVisualStyleBackColor = False
		Me.optMass_3.Visible = False
		Me.optMass_0.Appearance = System.Windows.Forms.Appearance.Button
		Me.optMass_0.BackColor = System.Drawing.SystemColors.Control
		Me.optMass_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMass_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMass_0.Image = CType(resources.GetObject("optMass_0.Image"), System.Drawing.Image)
		Me.optMass_0.Location = New System.Drawing.Point(12, 18)
		Me.optMass_0.Name = "optMass_0"
		Me.optMass_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMass_0.Size = New System.Drawing.Size(80, 53)
		Me.optMass_0.TabIndex = 75
		Me.optMass_0.TabStop = True
		Me.optMass_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optMass_0.UseVisualStyleBackColor = False
		Me.optMass_1.Appearance = System.Windows.Forms.Appearance.Button
		Me.optMass_1.BackColor = System.Drawing.SystemColors.Control
		Me.optMass_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMass_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMass_1.Image = CType(resources.GetObject("optMass_1.Image"), System.Drawing.Image)
		Me.optMass_1.Location = New System.Drawing.Point(12, 75)
		Me.optMass_1.Name = "optMass_1"
		Me.optMass_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMass_1.Size = New System.Drawing.Size(80, 50)
		Me.optMass_1.TabIndex = 74
		Me.optMass_1.TabStop = True
		Me.optMass_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optMass_1.UseVisualStyleBackColor = False
		Me.optMass_2.Appearance = System.Windows.Forms.Appearance.Button
		Me.optMass_2.BackColor = System.Drawing.SystemColors.Control
		Me.optMass_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMass_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMass_2.Image = CType(resources.GetObject("optMass_2.Image"), System.Drawing.Image)
		Me.optMass_2.Location = New System.Drawing.Point(12, 129)
		Me.optMass_2.Name = "optMass_2"
		Me.optMass_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMass_2.Size = New System.Drawing.Size(80, 49)
		Me.optMass_2.TabIndex = 73
		Me.optMass_2.TabStop = True
		Me.optMass_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optMass_2.UseVisualStyleBackColor = False
		Me.cmdApplyStructureData.BackColor = System.Drawing.SystemColors.Control
		Me.cmdApplyStructureData.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdApplyStructureData.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdApplyStructureData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdApplyStructureData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdApplyStructureData.Location = New System.Drawing.Point(453, 273)
		Me.cmdApplyStructureData.Name = "cmdApplyStructureData"
		Me.cmdApplyStructureData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdApplyStructureData.Size = New System.Drawing.Size(286, 31)
		Me.cmdApplyStructureData.TabIndex = 71
		Me.cmdApplyStructureData.Text = "Apply structure data and analyse beam"
		Me.cmdApplyStructureData.UseVisualStyleBackColor = False
		Me._frageneral_5.BackColor = System.Drawing.SystemColors.Control
		Me._frageneral_5.Controls.Add(picSection)
		Me._frageneral_5.Controls.Add(lblSectProp_10)
		Me._frageneral_5.Controls.Add(lblSectProp_9)
		Me._frageneral_5.Controls.Add(lblSectProp_3)
		Me._frageneral_5.Controls.Add(lblSectProp_0)
		Me._frageneral_5.Controls.Add(lblSectProp_2)
		Me._frageneral_5.Controls.Add(lblSectProp_1)
		Me._frageneral_5.Controls.Add(lblSectProp_4)
		Me._frageneral_5.Controls.Add(lblSectProp_5)
		Me._frageneral_5.Controls.Add(lblSectProp_6)
		Me._frageneral_5.Controls.Add(lblSectProp_7)
		Me._frageneral_5.Controls.Add(lblSectProp_8)
		Me._frageneral_5.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me._frageneral_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frageneral_5.Location = New System.Drawing.Point(9, 222)
		Me._frageneral_5.Name = "_frageneral_5"
		Me._frageneral_5.Padding = New System.Windows.Forms.Padding(0)
		Me._frageneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frageneral_5.Size = New System.Drawing.Size(435, 148)
		Me._frageneral_5.TabIndex = 60
		Me._frageneral_5.TabStop = False
		Me._frageneral_5.Text = "Current section data "
		Me.picSection.BackColor = System.Drawing.SystemColors.Control
		Me.picSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picSection.Cursor = System.Windows.Forms.Cursors.Default
		Me.picSection.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picSection.Location = New System.Drawing.Point(344, 63)
		Me.picSection.Name = "picSection"
		Me.picSection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picSection.Size = New System.Drawing.Size(70, 73)
		Me.picSection.TabIndex = 61
		Me.picSection.TabStop = False
		Me.lblSectProp_10.BackColor = System.Drawing.SystemColors.Control
		Me.lblSectProp_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectProp_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSectProp_10.Location = New System.Drawing.Point(174, 123)
		Me.lblSectProp_10.Name = "lblSectProp_10"
		Me.lblSectProp_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectProp_10.Size = New System.Drawing.Size(129, 13)
		Me.lblSectProp_10.TabIndex = 164
		Me.lblSectProp_9.BackColor = System.Drawing.SystemColors.Control
		Me.lblSectProp_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectProp_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSectProp_9.Location = New System.Drawing.Point(174, 105)
		Me.lblSectProp_9.Name = "lblSectProp_9"
		Me.lblSectProp_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectProp_9.Size = New System.Drawing.Size(129, 13)
		Me.lblSectProp_9.TabIndex = 163
		Me.lblSectProp_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblSectProp_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectProp_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSectProp_3.Location = New System.Drawing.Point(8, 64)
		Me.lblSectProp_3.Name = "lblSectProp_3"
		Me.lblSectProp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectProp_3.Size = New System.Drawing.Size(129, 14)
		Me.lblSectProp_3.TabIndex = 70
		Me.lblSectProp_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblSectProp_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectProp_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSectProp_0.Location = New System.Drawing.Point(8, 16)
		Me.lblSectProp_0.Name = "lblSectProp_0"
		Me.lblSectProp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectProp_0.Size = New System.Drawing.Size(361, 14)
		Me.lblSectProp_0.TabIndex = 69
		Me.lblSectProp_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblSectProp_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectProp_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSectProp_2.Location = New System.Drawing.Point(8, 48)
		Me.lblSectProp_2.Name = "lblSectProp_2"
		Me.lblSectProp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectProp_2.Size = New System.Drawing.Size(129, 14)
		Me.lblSectProp_2.TabIndex = 68
		Me.lblSectProp_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblSectProp_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectProp_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSectProp_1.Location = New System.Drawing.Point(8, 32)
		Me.lblSectProp_1.Name = "lblSectProp_1"
		Me.lblSectProp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectProp_1.Size = New System.Drawing.Size(129, 14)
		Me.lblSectProp_1.TabIndex = 67
		Me.lblSectProp_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblSectProp_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectProp_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSectProp_4.Location = New System.Drawing.Point(8, 80)
		Me.lblSectProp_4.Name = "lblSectProp_4"
		Me.lblSectProp_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectProp_4.Size = New System.Drawing.Size(129, 14)
		Me.lblSectProp_4.TabIndex = 66
		Me.lblSectProp_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblSectProp_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectProp_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSectProp_5.Location = New System.Drawing.Point(176, 32)
		Me.lblSectProp_5.Name = "lblSectProp_5"
		Me.lblSectProp_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectProp_5.Size = New System.Drawing.Size(129, 14)
		Me.lblSectProp_5.TabIndex = 65
		Me.lblSectProp_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblSectProp_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectProp_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSectProp_6.Location = New System.Drawing.Point(176, 48)
		Me.lblSectProp_6.Name = "lblSectProp_6"
		Me.lblSectProp_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectProp_6.Size = New System.Drawing.Size(129, 14)
		Me.lblSectProp_6.TabIndex = 64
		Me.lblSectProp_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblSectProp_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectProp_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSectProp_7.Location = New System.Drawing.Point(9, 105)
		Me.lblSectProp_7.Name = "lblSectProp_7"
		Me.lblSectProp_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectProp_7.Size = New System.Drawing.Size(144, 13)
		Me.lblSectProp_7.TabIndex = 63
		Me.lblSectProp_8.BackColor = System.Drawing.SystemColors.Control
		Me.lblSectProp_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectProp_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSectProp_8.Location = New System.Drawing.Point(9, 123)
		Me.lblSectProp_8.Name = "lblSectProp_8"
		Me.lblSectProp_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectProp_8.Size = New System.Drawing.Size(144, 13)
		Me.lblSectProp_8.TabIndex = 62
		Me._frageneral_2.BackColor = System.Drawing.SystemColors.Control
		Me._frageneral_2.Controls.Add(txtStructure_4)
		Me._frageneral_2.Controls.Add(txtStructure_3)
		Me._frageneral_2.Controls.Add(txtStructure_0)
		Me._frageneral_2.Controls.Add(txtStructure_1)
		Me._frageneral_2.Controls.Add(_lblStructure_8)
		Me._frageneral_2.Controls.Add(_lblStructure_6)
		Me._frageneral_2.Controls.Add(_lblStructure_0)
		Me._frageneral_2.Controls.Add(_lblStructure_1)
		Me._frageneral_2.Controls.Add(_lblStructure_2)
		Me._frageneral_2.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me._frageneral_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frageneral_2.Location = New System.Drawing.Point(9, 9)
		Me._frageneral_2.Name = "_frageneral_2"
		Me._frageneral_2.Padding = New System.Windows.Forms.Padding(0)
		Me._frageneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frageneral_2.Size = New System.Drawing.Size(187, 181)
		Me._frageneral_2.TabIndex = 50
		Me._frageneral_2.TabStop = False
		Me._frageneral_2.Text = "General data  "
		Me.txtStructure_4.AcceptsReturn = True
		Me.txtStructure_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtStructure_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStructure_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStructure_4.Location = New System.Drawing.Point(111, 96)
		Me.txtStructure_4.MaxLength = 0
		Me.txtStructure_4.Name = "txtStructure_4"
		Me.txtStructure_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStructure_4.Size = New System.Drawing.Size(67, 20)
		Me.txtStructure_4.TabIndex = 54
		Me.txtStructure_3.AcceptsReturn = True
		Me.txtStructure_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtStructure_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStructure_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStructure_3.Location = New System.Drawing.Point(111, 69)
		Me.txtStructure_3.MaxLength = 0
		Me.txtStructure_3.Name = "txtStructure_3"
		Me.txtStructure_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStructure_3.Size = New System.Drawing.Size(67, 20)
		Me.txtStructure_3.TabIndex = 53
		Me.txtStructure_0.AcceptsReturn = True
		Me.txtStructure_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtStructure_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStructure_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStructure_0.Location = New System.Drawing.Point(111, 21)
		Me.txtStructure_0.MaxLength = 0
		Me.txtStructure_0.Name = "txtStructure_0"
		Me.txtStructure_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStructure_0.Size = New System.Drawing.Size(67, 20)
		Me.txtStructure_0.TabIndex = 51
		Me.txtStructure_1.AcceptsReturn = True
		Me.txtStructure_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtStructure_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStructure_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStructure_1.Location = New System.Drawing.Point(111, 45)
		Me.txtStructure_1.MaxLength = 0
		Me.txtStructure_1.Name = "txtStructure_1"
		Me.txtStructure_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStructure_1.Size = New System.Drawing.Size(67, 20)
		Me.txtStructure_1.TabIndex = 52
	End Sub
#End Region 
End Class
