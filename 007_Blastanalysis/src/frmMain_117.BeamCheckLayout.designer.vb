Partial Class frmMain_117
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
		Me.lblResultsText_4.Name = "lblResultsText_4"
		Me.lblResultsText_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResultsText_4.Size = New System.Drawing.Size(229, 16)
		Me.lblResultsText_4.TabIndex = 40
		Me.lblResultsText_4.Text = " "
		Me.lblResultsText_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblResultsText_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResultsText_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResultsText_5.Location = New System.Drawing.Point(9, 111)
		Me.lblResultsText_5.Name = "lblResultsText_5"
		Me.lblResultsText_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResultsText_5.Size = New System.Drawing.Size(232, 16)
		Me.lblResultsText_5.TabIndex = 39
		Me.lblResultsText_5.Text = " "
		Me.lblResultsText_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblResultsText_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResultsText_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResultsText_6.Location = New System.Drawing.Point(9, 129)
		Me.lblResultsText_6.Name = "lblResultsText_6"
		Me.lblResultsText_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResultsText_6.Size = New System.Drawing.Size(232, 16)
		Me.lblResultsText_6.TabIndex = 38
		Me.lblResultsText_6.Text = " "
		Me.lblResultsText_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblResultsText_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResultsText_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResultsText_7.Location = New System.Drawing.Point(9, 147)
		Me.lblResultsText_7.Name = "lblResultsText_7"
		Me.lblResultsText_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResultsText_7.Size = New System.Drawing.Size(232, 16)
		Me.lblResultsText_7.TabIndex = 37
		Me.lblResultsText_7.Text = " "
		Me.lblResultsText_8.BackColor = System.Drawing.SystemColors.Control
		Me.lblResultsText_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResultsText_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResultsText_8.Location = New System.Drawing.Point(9, 165)
		Me.lblResultsText_8.Name = "lblResultsText_8"
		Me.lblResultsText_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResultsText_8.Size = New System.Drawing.Size(232, 16)
		Me.lblResultsText_8.TabIndex = 36
		Me.lblResultsText_8.Text = " "
		Me.lblResultsText_9.BackColor = System.Drawing.SystemColors.Control
		Me.lblResultsText_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResultsText_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResultsText_9.Location = New System.Drawing.Point(9, 183)
		Me.lblResultsText_9.Name = "lblResultsText_9"
		Me.lblResultsText_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResultsText_9.Size = New System.Drawing.Size(232, 16)
		Me.lblResultsText_9.TabIndex = 35
		Me.lblResultsText_9.Text = " "
		Me.txtDisplayResults.Location = New System.Drawing.Point(78, 315)
		Me.txtDisplayResults.Name = "txtDisplayResults"
		Me.txtDisplayResults.Size = New System.Drawing.Size(307, 52)
		Me.txtDisplayResults.TabIndex = 165
		Me.txtDisplayResults.Text = ""
		Me.txtDisplayResults.Visible = False
		Me.cmdPlotDLF.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlotDLF.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPlotDLF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlotDLF.Location = New System.Drawing.Point(525, 306)
		Me.cmdPlotDLF.Name = "cmdPlotDLF"
		Me.cmdPlotDLF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPlotDLF.Size = New System.Drawing.Size(133, 25)
		Me.cmdPlotDLF.TabIndex = 166
		Me.cmdPlotDLF.Text = "Plot DLF values"
		Me.cmdPlotDLF.UseVisualStyleBackColor = False
		Me.cmdPlotDLF.Visible = False
		Me.cmdViewCalcDetails.BackColor = System.Drawing.SystemColors.Control
		Me.cmdViewCalcDetails.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdViewCalcDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdViewCalcDetails.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdViewCalcDetails.Location = New System.Drawing.Point(525, 339)
		Me.cmdViewCalcDetails.Name = "cmdViewCalcDetails"
		Me.cmdViewCalcDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdViewCalcDetails.Size = New System.Drawing.Size(133, 25)
		Me.cmdViewCalcDetails.TabIndex = 167
		Me.cmdViewCalcDetails.Text = "View calculation details"
		Me.cmdViewCalcDetails.UseVisualStyleBackColor = False
		Me.cmdViewCalcDetails.Visible = False
		Me.SSTabMain_TabPage3.Controls.Add(fraPlots)
		Me.SSTabMain_TabPage3.Location = New System.Drawing.Point(4, 28)
		Me.SSTabMain_TabPage3.Name = "SSTabMain_TabPage3"
		Me.SSTabMain_TabPage3.Size = New System.Drawing.Size(781, 489)
		Me.SSTabMain_TabPage3.TabIndex = 3
		Me.SSTabMain_TabPage3.Text = "SDOF - plots"
		Me.fraPlots.BackColor = System.Drawing.SystemColors.Control
		Me.fraPlots.Controls.Add(grdSDOF)
		Me.fraPlots.Controls.Add(cmdCopyResult)
		Me.fraPlots.Controls.Add(cmdCopyForce)
		Me.fraPlots.Controls.Add(cboPlot)
		Me.fraPlots.Controls.Add(picResults_0)
		Me.fraPlots.Controls.Add(picResults_1)
		Me.fraPlots.Controls.Add(lblX_1)
		Me.fraPlots.Controls.Add(lblY_1)
		Me.fraPlots.Controls.Add(lblY_0)
		Me.fraPlots.Controls.Add(lblX_0)
		Me.fraPlots.Controls.Add(_lblgeneral_4)
		Me.fraPlots.Cursor = System.Windows.Forms.Cursors.Default
		Me.fraPlots.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraPlots.Location = New System.Drawing.Point(3, 3)
		Me.fraPlots.Name = "fraPlots"
		Me.fraPlots.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraPlots.Size = New System.Drawing.Size(754, 483)
		Me.fraPlots.TabIndex = 1
		Me.grdSDOF.AllowUserToAddRows = False
		Me.grdSDOF.AllowUserToDeleteRows = False
		Me.grdSDOF.AllowUserToOrderColumns = True
		Me.grdSDOF.Location = New System.Drawing.Point(6, 334)
		Me.grdSDOF.Name = "grdSDOF"
		Me.grdSDOF.ReadOnly = True
		Me.grdSDOF.RowTemplate.Height = 18
		Me.grdSDOF.RowTemplate.ReadOnly = True
		Me.grdSDOF.Size = New System.Drawing.Size(741, 141)
		Me.grdSDOF.TabIndex = 163
		Me.cboPlot.BackColor = System.Drawing.SystemColors.Window
		Me.cboPlot.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboPlot.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPlot.Location = New System.Drawing.Point(666, 3)
		Me.cboPlot.Name = "cboPlot"
		Me.cboPlot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboPlot.Size = New System.Drawing.Size(82, 21)
		Me.cboPlot.TabIndex = 5
		Me.cboPlot.Text = CBO_ST_DISP
		Me.picResults_0.BackColor = System.Drawing.Color.White
		Me.picResults_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picResults_0.Cursor = System.Windows.Forms.Cursors.Cross
		Me.picResults_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picResults_0.Location = New System.Drawing.Point(3, 27)
		Me.picResults_0.Name = "picResults_0"
		Me.picResults_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picResults_0.Size = New System.Drawing.Size(376, 301)
		Me.picResults_0.TabIndex = 3
		Me.picResults_0.TabStop = False
		Me.picResults_1.BackColor = System.Drawing.Color.White
		Me.picResults_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picResults_1.Cursor = System.Windows.Forms.Cursors.Cross
		Me.picResults_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picResults_1.Location = New System.Drawing.Point(381, 27)
		Me.picResults_1.Name = "picResults_1"
		Me.picResults_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picResults_1.Size = New System.Drawing.Size(367, 301)
		Me.picResults_1.TabIndex = 2
		Me.picResults_1.TabStop = False
		Me.lblX_1.BackColor = System.Drawing.Color.White
		Me.lblX_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblX_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblX_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblX_1.Location = New System.Drawing.Point(423, 3)
		Me.lblX_1.Name = "lblX_1"
		Me.lblX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblX_1.Size = New System.Drawing.Size(76, 19)
		Me.lblX_1.TabIndex = 10
		Me.lblY_1.BackColor = System.Drawing.Color.White
		Me.lblY_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblY_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblY_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblY_1.Location = New System.Drawing.Point(504, 3)
		Me.lblY_1.Name = "lblY_1"
		Me.lblY_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblY_1.Size = New System.Drawing.Size(157, 19)
		Me.lblY_1.TabIndex = 9
		Me.lblY_0.BackColor = System.Drawing.Color.White
		Me.lblY_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblY_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblY_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblY_0.Location = New System.Drawing.Point(162, 3)
		Me.lblY_0.Name = "lblY_0"
		Me.lblY_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblY_0.Size = New System.Drawing.Size(151, 19)
		Me.lblY_0.TabIndex = 8
		Me.lblX_0.BackColor = System.Drawing.Color.White
		Me.lblX_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblX_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblX_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblX_0.Location = New System.Drawing.Point(81, 3)
		Me.lblX_0.Name = "lblX_0"
		Me.lblX_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblX_0.Size = New System.Drawing.Size(76, 19)
		Me.lblX_0.TabIndex = 7
		Me._lblgeneral_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblgeneral_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblgeneral_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblgeneral_4.Location = New System.Drawing.Point(3, 3)
		Me._lblgeneral_4.Name = "_lblgeneral_4"
		Me._lblgeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblgeneral_4.Size = New System.Drawing.Size(79, 13)
		Me._lblgeneral_4.TabIndex = 6
		Me._lblgeneral_4.Text = "Cursor position :"
		Me.SSTabMain_TabPage4.Controls.Add(SSTabBeamDesign)
		Me.SSTabMain_TabPage4.Location = New System.Drawing.Point(4, 28)
		Me.SSTabMain_TabPage4.Name = "SSTabMain_TabPage4"
		Me.SSTabMain_TabPage4.Size = New System.Drawing.Size(781, 489)
		Me.SSTabMain_TabPage4.TabIndex = 4
		Me.SSTabMain_TabPage4.Text = "Beam Design"
		Me.SSTabBeamDesign.Controls.Add(_SSTabBeamDesign_TabPage0)
		Me.SSTabBeamDesign.Controls.Add(_SSTabBeamDesign_TabPage1)
		Me.SSTabBeamDesign.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTabBeamDesign.Location = New System.Drawing.Point(3, 12)
		Me.SSTabBeamDesign.Name = "SSTabBeamDesign"
		Me.SSTabBeamDesign.SelectedIndex = 0
		Me.SSTabBeamDesign.Size = New System.Drawing.Size(748, 427)
		Me.SSTabBeamDesign.TabIndex = 168
		Me._SSTabBeamDesign_TabPage0.Controls.Add(fraVer1_0_3)
		Me._SSTabBeamDesign_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTabBeamDesign_TabPage0.Name = "_SSTabBeamDesign_TabPage0"
		Me._SSTabBeamDesign_TabPage0.Size = New System.Drawing.Size(740, 401)
		Me._SSTabBeamDesign_TabPage0.TabIndex = 0
		Me._SSTabBeamDesign_TabPage0.Text = "Beam check"
		Me.fraVer1_0_3.BackColor = System.Drawing.SystemColors.Control
		Me.fraVer1_0_3.Controls.Add(fraDuctilityCheck)
		Me.fraVer1_0_3.Controls.Add(Label4)
		Me.fraVer1_0_3.Controls.Add(chkBeamCheckPhi)
		Me.fraVer1_0_3.Controls.Add(txtBeamCheckFy)
		Me.fraVer1_0_3.Controls.Add(cmdBeamcheckviewCalcDetails)
		Me.fraVer1_0_3.Controls.Add(cboBeamShearCheck)
		Me.fraVer1_0_3.Controls.Add(cmdCheckBeamShear)
		Me.fraVer1_0_3.Controls.Add(lstCapacity)
		Me.fraVer1_0_3.Controls.Add(lblBeamTabBlastUP)
		Me.fraVer1_0_3.Controls.Add(lblLine)
		Me.fraVer1_0_3.Controls.Add(Label21)
		Me.fraVer1_0_3.Controls.Add(Label20)
		Me.fraVer1_0_3.Controls.Add(lblVer103_9)
		Me.fraVer1_0_3.Controls.Add(lblVer103_8)
		Me.fraVer1_0_3.Controls.Add(lblPassFailBeamShear_1)
		Me.fraVer1_0_3.Controls.Add(lblPassFailBeamShear_0)
		Me.fraVer1_0_3.Controls.Add(Label6)
		Me.fraVer1_0_3.Controls.Add(Label5)
		Me.fraVer1_0_3.Controls.Add(lblBeamCheckTitle)
		Me.fraVer1_0_3.Controls.Add(Label3)
		Me.fraVer1_0_3.Controls.Add(Label7)
		Me.fraVer1_0_3.Controls.Add(Label8)
		Me.fraVer1_0_3.Controls.Add(Label9)
		Me.fraVer1_0_3.Controls.Add(Label10)
		Me.fraVer1_0_3.Controls.Add(Label11)
		Me.fraVer1_0_3.Controls.Add(lblVer103_0)
		Me.fraVer1_0_3.Controls.Add(lblVer103_1)
		Me.fraVer1_0_3.Controls.Add(Label12)
		Me.fraVer1_0_3.Controls.Add(Label13)
		Me.fraVer1_0_3.Controls.Add(lblVer103_h_0)
		Me.fraVer1_0_3.Controls.Add(lblVer103_h_1)
		Me.fraVer1_0_3.Controls.Add(lblVer103_h_2)
		Me.fraVer1_0_3.Controls.Add(lblVer103_2)
		Me.fraVer1_0_3.Controls.Add(lblVer103_3)
		Me.fraVer1_0_3.Controls.Add(lblVer103_4)
		Me.fraVer1_0_3.Controls.Add(Label14)
		Me.fraVer1_0_3.Controls.Add(Label15)
		Me.fraVer1_0_3.Controls.Add(Label16)
		Me.fraVer1_0_3.Controls.Add(Label17)
		Me.fraVer1_0_3.Controls.Add(Label18)
		Me.fraVer1_0_3.Controls.Add(lblVer103_5)
		Me.fraVer1_0_3.Controls.Add(lblVer103_6)
		Me.fraVer1_0_3.Controls.Add(lblVer103_7)
		Me.fraVer1_0_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraVer1_0_3.Location = New System.Drawing.Point(3, 3)
		Me.fraVer1_0_3.Name = "fraVer1_0_3"
		Me.fraVer1_0_3.Padding = New System.Windows.Forms.Padding(0)
		Me.fraVer1_0_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraVer1_0_3.Size = New System.Drawing.Size(725, 388)
		Me.fraVer1_0_3.TabIndex = 169
		Me.fraVer1_0_3.TabStop = False
		Me.fraDuctilityCheck.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.fraDuctilityCheck.Controls.Add(cmdViewDuctility)
		Me.fraDuctilityCheck.Controls.Add(cmdRunDuctility)
		Me.fraDuctilityCheck.Controls.Add(Label19)
		Me.fraDuctilityCheck.Controls.Add(lblCodeClause_6)
		Me.fraDuctilityCheck.Controls.Add(lblCodeOut_6)
		Me.fraDuctilityCheck.Controls.Add(lblPassFail_6)
		Me.fraDuctilityCheck.Controls.Add(lblPassFail_5)
		Me.fraDuctilityCheck.Controls.Add(lblPassFail_4)
		Me.fraDuctilityCheck.Controls.Add(lblCodeOut_5)
		Me.fraDuctilityCheck.Controls.Add(lblCodeClause_4)
		Me.fraDuctilityCheck.Controls.Add(lblCodeClause_5)
		Me.fraDuctilityCheck.Controls.Add(lblCodeOut_4)
		Me.fraDuctilityCheck.Cursor = System.Windows.Forms.Cursors.Default
		Me.fraDuctilityCheck.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraDuctilityCheck.Location = New System.Drawing.Point(327, 93)
		Me.fraDuctilityCheck.Name = "fraDuctilityCheck"
		Me.fraDuctilityCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraDuctilityCheck.Size = New System.Drawing.Size(256, 88)
		Me.fraDuctilityCheck.TabIndex = 170
		Me.cmdViewDuctility.BackColor = System.Drawing.SystemColors.Control
		Me.cmdViewDuctility.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdViewDuctility.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdViewDuctility.Location = New System.Drawing.Point(129, 3)
		Me.cmdViewDuctility.Name = "cmdViewDuctility"
		Me.cmdViewDuctility.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdViewDuctility.Size = New System.Drawing.Size(85, 21)
		Me.cmdViewDuctility.TabIndex = 172
		Me.cmdViewDuctility.Text = "View results"
		Me.cmdViewDuctility.UseVisualStyleBackColor = False
		Me.cmdRunDuctility.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRunDuctility.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRunDuctility.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRunDuctility.Location = New System.Drawing.Point(111, 21)
		Me.cmdRunDuctility.Name = "cmdRunDuctility"
		Me.cmdRunDuctility.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRunDuctility.Size = New System.Drawing.Size(27, 19)
		Me.cmdRunDuctility.TabIndex = 171
		Me.cmdRunDuctility.Text = "Run ductility check"
		Me.cmdRunDuctility.UseVisualStyleBackColor = False
		Me.cmdRunDuctility.Visible = False
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(3, 5)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(166, 13)
		Me.Label19.TabIndex = 278
		Me.Label19.Text = "Ductility check (FABIG)"
		Me.lblCodeClause_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeClause_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeClause_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeClause_6.Location = New System.Drawing.Point(9, 66)
		Me.lblCodeClause_6.Name = "lblCodeClause_6"
		Me.lblCodeClause_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeClause_6.Size = New System.Drawing.Size(120, 16)
		Me.lblCodeClause_6.TabIndex = 272
		Me.lblCodeOut_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeOut_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeOut_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeOut_6.Location = New System.Drawing.Point(135, 66)
		Me.lblCodeOut_6.Name = "lblCodeOut_6"
		Me.lblCodeOut_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeOut_6.Size = New System.Drawing.Size(75, 16)
		Me.lblCodeOut_6.TabIndex = 271
		Me.lblPassFail_6.BackColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.lblPassFail_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPassFail_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_6.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_6.Location = New System.Drawing.Point(216, 65)
		Me.lblPassFail_6.Name = "lblPassFail_6"
		Me.lblPassFail_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_6.Size = New System.Drawing.Size(16, 16)
		Me.lblPassFail_6.TabIndex = 270
		Me.lblPassFail_6.Text = "X"
		Me.lblPassFail_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblPassFail_6.Visible = False
		Me.lblPassFail_5.BackColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.lblPassFail_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPassFail_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_5.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_5.Location = New System.Drawing.Point(216, 47)
		Me.lblPassFail_5.Name = "lblPassFail_5"
		Me.lblPassFail_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_5.Size = New System.Drawing.Size(16, 16)
		Me.lblPassFail_5.TabIndex = 269
		Me.lblPassFail_5.Text = "X"
		Me.lblPassFail_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblPassFail_5.Visible = False
		Me.lblPassFail_4.BackColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.lblPassFail_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPassFail_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_4.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_4.Location = New System.Drawing.Point(216, 29)
		Me.lblPassFail_4.Name = "lblPassFail_4"
		Me.lblPassFail_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_4.Size = New System.Drawing.Size(16, 16)
		Me.lblPassFail_4.TabIndex = 268
		Me.lblPassFail_4.Text = "X"
		Me.lblPassFail_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblPassFail_4.Visible = False
		Me.lblCodeOut_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeOut_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeOut_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeOut_5.Location = New System.Drawing.Point(135, 48)
		Me.lblCodeOut_5.Name = "lblCodeOut_5"
		Me.lblCodeOut_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeOut_5.Size = New System.Drawing.Size(75, 16)
		Me.lblCodeOut_5.TabIndex = 267
		Me.lblCodeClause_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeClause_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeClause_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeClause_4.Location = New System.Drawing.Point(9, 30)
		Me.lblCodeClause_4.Name = "lblCodeClause_4"
		Me.lblCodeClause_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeClause_4.Size = New System.Drawing.Size(94, 16)
		Me.lblCodeClause_4.TabIndex = 266
		Me.lblCodeClause_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeClause_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeClause_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeClause_5.Location = New System.Drawing.Point(9, 48)
		Me.lblCodeClause_5.Name = "lblCodeClause_5"
		Me.lblCodeClause_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeClause_5.Size = New System.Drawing.Size(94, 16)
		Me.lblCodeClause_5.TabIndex = 265
		Me.lblCodeOut_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeOut_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeOut_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeOut_4.Location = New System.Drawing.Point(135, 30)
		Me.lblCodeOut_4.Name = "lblCodeOut_4"
		Me.lblCodeOut_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeOut_4.Size = New System.Drawing.Size(75, 16)
		Me.lblCodeOut_4.TabIndex = 264
		Me.Label4.Location = New System.Drawing.Point(335, 114)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(138, 42)
		Me.Label4.TabIndex = 303
		Me.Label4.Text = "Ductility (effective) is <=1. No ductility check required (FABIG  7.2)"
		Me.chkBeamCheckPhi.BackColor = System.Drawing.SystemColors.Control
		Me.chkBeamCheckPhi.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkBeamCheckPhi.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBeamCheckPhi.Enabled = False
		Me.chkBeamCheckPhi.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBeamCheckPhi.Location = New System.Drawing.Point(327, 319)
		Me.chkBeamCheckPhi.Name = "chkBeamCheckPhi"
		Me.chkBeamCheckPhi.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBeamCheckPhi.Size = New System.Drawing.Size(121, 18)
		Me.chkBeamCheckPhi.TabIndex = 287
		Me.chkBeamCheckPhi.Text = "phi=1"
		Me.chkBeamCheckPhi.UseVisualStyleBackColor = False
		Me.txtBeamCheckFy.AcceptsReturn = True
		Me.txtBeamCheckFy.BackColor = System.Drawing.SystemColors.Window
		Me.txtBeamCheckFy.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBeamCheckFy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBeamCheckFy.Location = New System.Drawing.Point(483, 316)
		Me.txtBeamCheckFy.MaxLength = 0
		Me.txtBeamCheckFy.Name = "txtBeamCheckFy"
		Me.txtBeamCheckFy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBeamCheckFy.Size = New System.Drawing.Size(43, 20)
		Me.txtBeamCheckFy.TabIndex = 285
		Me.cmdBeamcheckviewCalcDetails.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBeamcheckviewCalcDetails.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBeamcheckviewCalcDetails.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBeamcheckviewCalcDetails.Location = New System.Drawing.Point(15, 165)
		Me.cmdBeamcheckviewCalcDetails.Name = "cmdBeamcheckviewCalcDetails"
		Me.cmdBeamcheckviewCalcDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBeamcheckviewCalcDetails.Size = New System.Drawing.Size(136, 20)
		Me.cmdBeamcheckviewCalcDetails.TabIndex = 282
		Me.cmdBeamcheckviewCalcDetails.Text = "View calculation details"
		Me.cmdBeamcheckviewCalcDetails.UseVisualStyleBackColor = False
		Me.cboBeamShearCheck.BackColor = System.Drawing.SystemColors.Window
		Me.cboBeamShearCheck.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboBeamShearCheck.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboBeamShearCheck.Location = New System.Drawing.Point(327, 294)
		Me.cboBeamShearCheck.Name = "cboBeamShearCheck"
		Me.cboBeamShearCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboBeamShearCheck.Size = New System.Drawing.Size(121, 21)
		Me.cboBeamShearCheck.TabIndex = 258
		Me.cboBeamShearCheck.Text = "Combo1"
		Me.cmdCheckBeamShear.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCheckBeamShear.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCheckBeamShear.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCheckBeamShear.Location = New System.Drawing.Point(465, 293)
		Me.cmdCheckBeamShear.Name = "cmdCheckBeamShear"
		Me.cmdCheckBeamShear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCheckBeamShear.Size = New System.Drawing.Size(85, 23)
		Me.cmdCheckBeamShear.TabIndex = 257
		Me.cmdCheckBeamShear.Text = "Check shear"
		Me.cmdCheckBeamShear.UseVisualStyleBackColor = False
		Me.lstCapacity.BackColor = System.Drawing.SystemColors.Window
		Me.lstCapacity.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstCapacity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstCapacity.Location = New System.Drawing.Point(12, 228)
		Me.lstCapacity.Name = "lstCapacity"
		Me.lstCapacity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstCapacity.Size = New System.Drawing.Size(265, 108)
		Me.lstCapacity.TabIndex = 173
		Me.lblBeamTabBlastUP.BackColor = System.Drawing.SystemColors.Control
		Me.lblBeamTabBlastUP.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBeamTabBlastUP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBeamTabBlastUP.Location = New System.Drawing.Point(15, 141)
		Me.lblBeamTabBlastUP.Name = "lblBeamTabBlastUP"
		Me.lblBeamTabBlastUP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBeamTabBlastUP.Size = New System.Drawing.Size(157, 16)
		Me.lblBeamTabBlastUP.TabIndex = 302
		Me.lblBeamTabBlastUP.Text = "lblBeamTabBlastUP"
		Me.lblLine.BackColor = System.Drawing.Color.Black
		Me.lblLine.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLine.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine.Location = New System.Drawing.Point(12, 195)
		Me.lblLine.Name = "lblLine"
		Me.lblLine.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine.Size = New System.Drawing.Size(707, 1)
		Me.lblLine.TabIndex = 293
		Me.lblLine.Text = "Label4"
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(465, 319)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(25, 16)
		Me.Label21.TabIndex = 286
		Me.Label21.Text = "Fy"
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(9, 348)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(292, 31)
		Me.Label20.TabIndex = 263
		Me.Label20.Text = "Note. Shear stress and code check are calculated using the absolute maximum value" &
	" of max/min shears at each end."
		Me.lblVer103_9.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_9.Location = New System.Drawing.Point(327, 364)
		Me.lblVer103_9.Name = "lblVer103_9"
		Me.lblVer103_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_9.Size = New System.Drawing.Size(196, 16)
		Me.lblVer103_9.TabIndex = 262
		Me.lblVer103_8.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_8.Location = New System.Drawing.Point(327, 343)
		Me.lblVer103_8.Name = "lblVer103_8"
		Me.lblVer103_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_8.Size = New System.Drawing.Size(196, 16)
		Me.lblVer103_8.TabIndex = 261
		Me.lblPassFailBeamShear_1.BackColor = System.Drawing.Color.White
		Me.lblPassFailBeamShear_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPassFailBeamShear_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFailBeamShear_1.ForeColor = System.Drawing.Color.White
		Me.lblPassFailBeamShear_1.Location = New System.Drawing.Point(525, 364)
		Me.lblPassFailBeamShear_1.Name = "lblPassFailBeamShear_1"
		Me.lblPassFailBeamShear_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFailBeamShear_1.Size = New System.Drawing.Size(16, 16)
		Me.lblPassFailBeamShear_1.TabIndex = 260
		Me.lblPassFailBeamShear_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblPassFailBeamShear_0.BackColor = System.Drawing.Color.White
		Me.lblPassFailBeamShear_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPassFailBeamShear_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFailBeamShear_0.ForeColor = System.Drawing.Color.White
		Me.lblPassFailBeamShear_0.Location = New System.Drawing.Point(525, 343)
		Me.lblPassFailBeamShear_0.Name = "lblPassFailBeamShear_0"
		Me.lblPassFailBeamShear_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFailBeamShear_0.Size = New System.Drawing.Size(16, 16)
		Me.lblPassFailBeamShear_0.TabIndex = 259
		Me.lblPassFailBeamShear_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(11, 57)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(100, 13)
		Me.Label6.TabIndex = 200
		Me.Label6.Text = "Total displacement"
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(12, 36)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(79, 13)
		Me.Label5.TabIndex = 199
		Me.Label5.Text = "Response type :"
		Me.lblBeamCheckTitle.BackColor = System.Drawing.SystemColors.Control
		Me.lblBeamCheckTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBeamCheckTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBeamCheckTitle.Location = New System.Drawing.Point(9, 15)
		Me.lblBeamCheckTitle.Name = "lblBeamCheckTitle"
		Me.lblBeamCheckTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBeamCheckTitle.Size = New System.Drawing.Size(574, 16)
		Me.lblBeamCheckTitle.TabIndex = 198
		Me.lblBeamCheckTitle.Text = "Beam response"
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(15, 210)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(100, 16)
		Me.Label3.TabIndex = 197
		Me.Label3.Text = CBO_ST_REACT
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(27, 75)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(70, 13)
		Me.Label7.TabIndex = 196
		Me.Label7.Text = "static      (mm)"
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(27, 93)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(70, 13)
		Me.Label8.TabIndex = 195
		Me.Label8.Text = "dynamic (mm)"
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(15, 116)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(48, 16)
		Me.Label9.TabIndex = 194
		Me.Label9.Text = "Ductility"
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(324, 211)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(82, 16)
		Me.Label10.TabIndex = 193
		Me.Label10.Text = "Shear check"
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(324, 232)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(121, 13)
		Me.Label11.TabIndex = 192
		Me.Label11.Text = "Web shear stress (MPa)"
		Me.lblVer103_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_0.Location = New System.Drawing.Point(138, 36)
		Me.lblVer103_0.Name = "lblVer103_0"
		Me.lblVer103_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_0.Size = New System.Drawing.Size(172, 13)
		Me.lblVer103_0.TabIndex = 191
		Me.lblVer103_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_1.Location = New System.Drawing.Point(138, 57)
		Me.lblVer103_1.Name = "lblVer103_1"
		Me.lblVer103_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_1.Size = New System.Drawing.Size(97, 13)
		Me.lblVer103_1.TabIndex = 190
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(324, 250)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(55, 16)
		Me.Label12.TabIndex = 189
		Me.Label12.Text = "At end 1 ="
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(324, 268)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(55, 16)
		Me.Label13.TabIndex = 188
		Me.Label13.Text = "At end 2 = "
		Me.lblVer103_h_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_h_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_h_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_h_0.Location = New System.Drawing.Point(165, 210)
		Me.lblVer103_h_0.Name = "lblVer103_h_0"
		Me.lblVer103_h_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_h_0.Size = New System.Drawing.Size(31, 13)
		Me.lblVer103_h_0.TabIndex = 187
		Me.lblVer103_h_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_h_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_h_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_h_1.Location = New System.Drawing.Point(201, 210)
		Me.lblVer103_h_1.Name = "lblVer103_h_1"
		Me.lblVer103_h_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_h_1.Size = New System.Drawing.Size(31, 13)
		Me.lblVer103_h_1.TabIndex = 186
		Me.lblVer103_h_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_h_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_h_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_h_2.Location = New System.Drawing.Point(237, 210)
		Me.lblVer103_h_2.Name = "lblVer103_h_2"
		Me.lblVer103_h_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_h_2.Size = New System.Drawing.Size(31, 13)
		Me.lblVer103_h_2.TabIndex = 185
		Me.lblVer103_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_2.Location = New System.Drawing.Point(138, 75)
		Me.lblVer103_2.Name = "lblVer103_2"
		Me.lblVer103_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_2.Size = New System.Drawing.Size(97, 13)
		Me.lblVer103_2.TabIndex = 184
		Me.lblVer103_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_3.Location = New System.Drawing.Point(138, 93)
		Me.lblVer103_3.Name = "lblVer103_3"
		Me.lblVer103_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_3.Size = New System.Drawing.Size(151, 13)
		Me.lblVer103_3.TabIndex = 183
		Me.lblVer103_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_4.Location = New System.Drawing.Point(138, 117)
		Me.lblVer103_4.Name = "lblVer103_4"
		Me.lblVer103_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_4.Size = New System.Drawing.Size(97, 13)
		Me.lblVer103_4.TabIndex = 182
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(324, 36)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(88, 16)
		Me.Label14.TabIndex = 181
		Me.Label14.Text = "Displacement"
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(366, 55)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(31, 16)
		Me.Label15.TabIndex = 180
		Me.Label15.Text = "D  ="
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Label16.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(114, 115)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(29, 19)
		Me.Label16.TabIndex = 179
		Me.Label16.Text = "(m)"
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Label17.Font = New System.Drawing.Font("Symbol", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(110, 54)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(29, 19)
		Me.Label17.TabIndex = 178
		Me.Label17.Text = "(D)"
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(330, 57)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(40, 16)
		Me.Label18.TabIndex = 177
		Me.Label18.Text = "span / "
		Me.lblVer103_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_5.Location = New System.Drawing.Point(399, 57)
		Me.lblVer103_5.Name = "lblVer103_5"
		Me.lblVer103_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_5.Size = New System.Drawing.Size(97, 16)
		Me.lblVer103_5.TabIndex = 176
		Me.lblVer103_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_6.Location = New System.Drawing.Point(378, 250)
		Me.lblVer103_6.Name = "lblVer103_6"
		Me.lblVer103_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_6.Size = New System.Drawing.Size(217, 16)
		Me.lblVer103_6.TabIndex = 175
		Me.lblVer103_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblVer103_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVer103_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVer103_7.Location = New System.Drawing.Point(378, 268)
		Me.lblVer103_7.Name = "lblVer103_7"
		Me.lblVer103_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVer103_7.Size = New System.Drawing.Size(217, 16)
		Me.lblVer103_7.TabIndex = 174
		Me._SSTabBeamDesign_TabPage1.Controls.Add(fraBS5950)
		Me._SSTabBeamDesign_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTabBeamDesign_TabPage1.Name = "_SSTabBeamDesign_TabPage1"
		Me._SSTabBeamDesign_TabPage1.Size = New System.Drawing.Size(740, 401)
		Me._SSTabBeamDesign_TabPage1.TabIndex = 1
		Me._SSTabBeamDesign_TabPage1.Text = "Code check"
		Me.fraBS5950.BackColor = System.Drawing.SystemColors.Control
		Me.fraBS5950.Controls.Add(cmdCopyBMD)
		Me.fraBS5950.Controls.Add(cmdBMDcaveat)
		Me.fraBS5950.Controls.Add(txtCodeCheckIn_12)
		Me.fraBS5950.Controls.Add(fracodeCheckReactions)
		Me.fraBS5950.Controls.Add(fraMessages)
		Me.fraBS5950.Controls.Add(chkAISCphi)
		Me.fraBS5950.Controls.Add(cboCodeToUse)
		Me.fraBS5950.Controls.Add(txtCodeCheckIn_0)
		Me.fraBS5950.Controls.Add(txtCodeCheckIn_1)
		Me.fraBS5950.Controls.Add(txtCodeCheckIn_2)
		Me.fraBS5950.Controls.Add(txtCodeCheckIn_3)
		Me.fraBS5950.Controls.Add(txtCodeCheckIn_4)
		Me.fraBS5950.Controls.Add(txtCodeCheckIn_5)
	End Sub
#End Region 
End Class
