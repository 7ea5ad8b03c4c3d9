Partial Class frmMain_117
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart6()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain_117))
		'
		'lblCodeError
		'
		Me.lblCodeError.ForeColor = System.Drawing.Color.White
		Me.lblCodeError.Location = New System.Drawing.Point(159, 324)
		Me.lblCodeError.Name = "lblCodeError"
		Me.lblCodeError.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeError.Size = New System.Drawing.Size(127, 16)
		Me.lblCodeError.TabIndex = 255
		Me.lblCodeError.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblCodeWarning
		'
		Me.lblCodeWarning.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeWarning.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeWarning.ForeColor = System.Drawing.Color.White
		Me.lblCodeWarning.Location = New System.Drawing.Point(342, 255)
		Me.lblCodeWarning.Name = "lblCodeWarning"
		Me.lblCodeWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeWarning.Size = New System.Drawing.Size(121, 37)
		Me.lblCodeWarning.TabIndex = 254
		Me.lblCodeWarning.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblCodeWarning.Visible = False
		'
		'lbl5950In_0
		'
		Me.lbl5950In_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl5950In_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5950In_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5950In_0.Location = New System.Drawing.Point(9, 39)
		Me.lbl5950In_0.Name = "lbl5950In_0"
		Me.lbl5950In_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5950In_0.Size = New System.Drawing.Size(23, 16)
		Me.lbl5950In_0.TabIndex = 253
		Me.lbl5950In_0.Text = "n"
		'
		'lbl5950In_1
		'
		Me.lbl5950In_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl5950In_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5950In_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5950In_1.Location = New System.Drawing.Point(73, 39)
		Me.lbl5950In_1.Name = "lbl5950In_1"
		Me.lbl5950In_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5950In_1.Size = New System.Drawing.Size(27, 16)
		Me.lbl5950In_1.TabIndex = 252
		Me.lbl5950In_1.Text = "mx"
		Me.lbl5950In_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lbl5950In_1.Visible = False
		'
		'lbl5950In_2
		'
		Me.lbl5950In_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl5950In_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5950In_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5950In_2.Location = New System.Drawing.Point(138, 39)
		Me.lbl5950In_2.Name = "lbl5950In_2"
		Me.lbl5950In_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5950In_2.Size = New System.Drawing.Size(28, 16)
		Me.lbl5950In_2.TabIndex = 251
		Me.lbl5950In_2.Text = "my"
		Me.lbl5950In_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lbl5950In_2.Visible = False
		'
		'lbl5950In_3
		'
		Me.lbl5950In_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl5950In_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5950In_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5950In_3.Location = New System.Drawing.Point(9, 60)
		Me.lbl5950In_3.Name = "lbl5950In_3"
		Me.lbl5950In_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5950In_3.Size = New System.Drawing.Size(97, 19)
		Me.lbl5950In_3.TabIndex = 250
		Me.lbl5950In_3.Text = "Lb (primary)   (mm)"
		'
		'lbl5950In_4
		'
		Me.lbl5950In_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl5950In_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5950In_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5950In_4.Location = New System.Drawing.Point(9, 81)
		Me.lbl5950In_4.Name = "lbl5950In_4"
		Me.lbl5950In_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5950In_4.Size = New System.Drawing.Size(94, 19)
		Me.lbl5950In_4.TabIndex = 249
		Me.lbl5950In_4.Text = "Lx                 (mm)"
		'
		'lbl5950In_5
		'
		Me.lbl5950In_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl5950In_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5950In_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5950In_5.Location = New System.Drawing.Point(9, 102)
		Me.lbl5950In_5.Name = "lbl5950In_5"
		Me.lbl5950In_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5950In_5.Size = New System.Drawing.Size(91, 19)
		Me.lbl5950In_5.TabIndex = 248
		Me.lbl5950In_5.Text = "Ly                 (mm)"
		'
		'lbl5950In_6
		'
		Me.lbl5950In_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl5950In_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5950In_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5950In_6.Location = New System.Drawing.Point(9, 123)
		Me.lbl5950In_6.Name = "lbl5950In_6"
		Me.lbl5950In_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5950In_6.Size = New System.Drawing.Size(91, 19)
		Me.lbl5950In_6.TabIndex = 247
		Me.lbl5950In_6.Text = "P axial          (kN)"
		'
		'lbl5950In_7
		'
		Me.lbl5950In_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl5950In_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5950In_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5950In_7.Location = New System.Drawing.Point(9, 144)
		Me.lbl5950In_7.Name = "lbl5950In_7"
		Me.lbl5950In_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5950In_7.Size = New System.Drawing.Size(91, 19)
		Me.lbl5950In_7.TabIndex = 246
		Me.lbl5950In_7.Text = "Mx-x           (kNm)"
		'
		'lbl5950In_8
		'
		Me.lbl5950In_8.BackColor = System.Drawing.SystemColors.Control
		Me.lbl5950In_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5950In_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5950In_8.Location = New System.Drawing.Point(9, 165)
		Me.lbl5950In_8.Name = "lbl5950In_8"
		Me.lbl5950In_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5950In_8.Size = New System.Drawing.Size(94, 16)
		Me.lbl5950In_8.TabIndex = 245
		Me.lbl5950In_8.Text = "My-y           (kNm)"
		'
		'lbl5950In_9
		'
		Me.lbl5950In_9.BackColor = System.Drawing.SystemColors.Control
		Me.lbl5950In_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5950In_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5950In_9.Location = New System.Drawing.Point(9, 186)
		Me.lbl5950In_9.Name = "lbl5950In_9"
		Me.lbl5950In_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5950In_9.Size = New System.Drawing.Size(97, 16)
		Me.lbl5950In_9.TabIndex = 244
		Me.lbl5950In_9.Text = "V shear         (kN)"
		'
		'lbl5950In_10
		'
		Me.lbl5950In_10.BackColor = System.Drawing.SystemColors.Control
		Me.lbl5950In_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5950In_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5950In_10.Location = New System.Drawing.Point(135, 291)
		Me.lbl5950In_10.Name = "lbl5950In_10"
		Me.lbl5950In_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5950In_10.Size = New System.Drawing.Size(85, 28)
		Me.lbl5950In_10.TabIndex = 243
		Me.lbl5950In_10.Text = "Web depth lost to ratholes etc. (mm)"
		Me.lbl5950In_10.Visible = False
		'
		'lbl5950In_11
		'
		Me.lbl5950In_11.BackColor = System.Drawing.SystemColors.Control
		Me.lbl5950In_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5950In_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5950In_11.Location = New System.Drawing.Point(9, 207)
		Me.lbl5950In_11.Name = "lbl5950In_11"
		Me.lbl5950In_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5950In_11.Size = New System.Drawing.Size(85, 43)
		Me.lbl5950In_11.TabIndex = 242
		Me.lbl5950In_11.Text = "Web stiffs c/c (mm)  (leave blank if none)"
		'
		'lblWarningResponse
		'
		Me.lblWarningResponse.BackColor = System.Drawing.SystemColors.Control
		Me.lblWarningResponse.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblWarningResponse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWarningResponse.Location = New System.Drawing.Point(189, 216)
		Me.lblWarningResponse.Name = "lblWarningResponse"
		Me.lblWarningResponse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblWarningResponse.Size = New System.Drawing.Size(229, 37)
		Me.lblWarningResponse.TabIndex = 241
		Me.lblWarningResponse.Text = "** Plastic response **"
		Me.lblWarningResponse.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'dlgPrintPreview
		'
		Me.dlgPrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.dlgPrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.dlgPrintPreview.ClientSize = New System.Drawing.Size(400, 300)
		Me.dlgPrintPreview.Enabled = True
		Me.dlgPrintPreview.Icon = CType(resources.GetObject("dlgPrintPreview.Icon"), System.Drawing.Icon)
		Me.dlgPrintPreview.Name = "dlgPrintPreview"
		Me.dlgPrintPreview.Visible = False
		'
		'frmMain_117
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(808, 568)
		Me.Controls.Add(Me.SSTabMain)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(11, 30)
		Me.Name = "frmMain_117"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Blast analysis"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.SSTabMain.ResumeLayout(False)
		Me.SSTabMain_TabPage0.ResumeLayout(False)
		Me._frageneral_0.ResumeLayout(False)
		Me._frageneral_1.ResumeLayout(False)
		Me.fraUserSDOF.ResumeLayout(False)
		Me.fraUserSDOF.PerformLayout()
		Me.pnlForce.ResumeLayout(False)
		Me.pnlForce.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.picLoadHistory, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTabMain_TabPage1.ResumeLayout(False)
		Me._frageneral_9.ResumeLayout(False)
		Me._frageneral_3.ResumeLayout(False)
		Me._frageneral_5.ResumeLayout(False)
		CType(Me.picSection, System.ComponentModel.ISupportInitialize).EndInit()
		Me._frageneral_2.ResumeLayout(False)
		Me._frageneral_2.PerformLayout()
		Me._frageneral_4.ResumeLayout(False)
		Me._frageneral_4.PerformLayout()
		Me.SSTabSection.ResumeLayout(False)
		Me._SSTabSection_TabPage0.ResumeLayout(False)
		Me._frageneral_7.ResumeLayout(False)
		Me._frageneral_7.PerformLayout()
		Me._SSTabSection_TabPage1.ResumeLayout(False)
		Me._frageneral_6.ResumeLayout(False)
		Me._frageneral_6.PerformLayout()
		Me._SSTabSection_TabPage2.ResumeLayout(False)
		Me._frageneral_8.ResumeLayout(False)
		Me._frageneral_8.PerformLayout()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTabMain_TabPage2.ResumeLayout(False)
		Me.fraSectionData.ResumeLayout(False)
		Me.fraStructureData.ResumeLayout(False)
		Me.fraResponseData.ResumeLayout(False)
		Me.SSTabMain_TabPage3.ResumeLayout(False)
		Me.fraPlots.ResumeLayout(False)
		CType(Me.grdSDOF, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picResults_0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picResults_1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTabMain_TabPage4.ResumeLayout(False)
		Me.SSTabBeamDesign.ResumeLayout(False)
		Me._SSTabBeamDesign_TabPage0.ResumeLayout(False)
		Me.fraVer1_0_3.ResumeLayout(False)
		Me.fraVer1_0_3.PerformLayout()
		Me.fraDuctilityCheck.ResumeLayout(False)
		Me._SSTabBeamDesign_TabPage1.ResumeLayout(False)
		Me.fraBS5950.ResumeLayout(False)
		Me.fraBS5950.PerformLayout()
		Me.fracodeCheckReactions.ResumeLayout(False)
		Me.fraMessages.ResumeLayout(False)
		Me.fraBMD.ResumeLayout(False)
		CType(Me.picBMDCursor, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picBMD, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraCodeCheck.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
