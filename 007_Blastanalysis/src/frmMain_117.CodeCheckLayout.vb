Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class frmMain_117
	Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'fraBS5950
        '
        Me.fraBS5950.Controls.Add(Me.txtCodeCheckIn_6)
        Me.fraBS5950.Controls.Add(Me.txtCodeCheckIn_7)
        Me.fraBS5950.Controls.Add(Me.txtCodeCheckIn_8)
        Me.fraBS5950.Controls.Add(Me.txtCodeCheckIn_9)
        Me.fraBS5950.Controls.Add(Me.txtCodeCheckIn_10)
        Me.fraBS5950.Controls.Add(Me.txtCodeCheckIn_11)
        Me.fraBS5950.Controls.Add(Me.fraBMD)
        Me.fraBS5950.Controls.Add(Me.fraCodeCheck)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_12)
        Me.fraBS5950.Controls.Add(Me._lblgeneral_5)
        Me.fraBS5950.Controls.Add(Me.lblCodeError)
        Me.fraBS5950.Controls.Add(Me.lblCodeWarning)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_0)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_1)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_2)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_3)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_4)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_5)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_6)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_7)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_8)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_9)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_10)
        Me.fraBS5950.Controls.Add(Me.lbl5950In_11)
        Me.fraBS5950.Controls.Add(Me.lblWarningResponse)
        Me.fraBS5950.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.fraBS5950.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBS5950.Location = New System.Drawing.Point(3, 3)
        Me.fraBS5950.Name = "fraBS5950"
        Me.fraBS5950.Padding = New System.Windows.Forms.Padding(0)
        Me.fraBS5950.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraBS5950.Size = New System.Drawing.Size(718, 352)
        Me.fraBS5950.TabIndex = 201
        Me.fraBS5950.TabStop = False
        '
        'cmdCopyBMD
        '
        Me.cmdCopyBMD.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCopyBMD.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopyBMD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCopyBMD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopyBMD.Location = New System.Drawing.Point(441, 327)
        Me.cmdCopyBMD.Name = "cmdCopyBMD"
        Me.cmdCopyBMD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopyBMD.Size = New System.Drawing.Size(94, 20)
        Me.cmdCopyBMD.TabIndex = 303
        Me.cmdCopyBMD.Text = "Copy BMD"
        Me.cmdCopyBMD.UseVisualStyleBackColor = False
        '
        'cmdBMDcaveat
        '
        Me.cmdBMDcaveat.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBMDcaveat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBMDcaveat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdBMDcaveat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBMDcaveat.Location = New System.Drawing.Point(573, 327)
        Me.cmdBMDcaveat.Name = "cmdBMDcaveat"
        Me.cmdBMDcaveat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBMDcaveat.Size = New System.Drawing.Size(130, 20)
        Me.cmdBMDcaveat.TabIndex = 301
        Me.cmdBMDcaveat.Text = "Help on BMD plotting"
        Me.cmdBMDcaveat.UseVisualStyleBackColor = False
        '
        'txtCodeCheckIn_12
        '
        Me.txtCodeCheckIn_12.AcceptsReturn = True
        Me.txtCodeCheckIn_12.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_12.Location = New System.Drawing.Point(252, 63)
        Me.txtCodeCheckIn_12.MaxLength = 0
        Me.txtCodeCheckIn_12.Name = "txtCodeCheckIn_12"
        Me.txtCodeCheckIn_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_12.Size = New System.Drawing.Size(40, 20)
        Me.txtCodeCheckIn_12.TabIndex = 283
        '
        'fracodeCheckReactions
        '
        Me.fracodeCheckReactions.BackColor = System.Drawing.SystemColors.Control
        Me.fracodeCheckReactions.Controls.Add(Me.lblCodeCheckReaction2Min)
        Me.fracodeCheckReactions.Controls.Add(Me.lblCodeCheckReaction1Min)
        Me.fracodeCheckReactions.Controls.Add(Me.lblCodeCheckReaction2Max)
        Me.fracodeCheckReactions.Controls.Add(Me.lblCodeCheckReaction1Max)
        Me.fracodeCheckReactions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.fracodeCheckReactions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fracodeCheckReactions.Location = New System.Drawing.Point(438, 252)
        Me.fracodeCheckReactions.Name = "fracodeCheckReactions"
        Me.fracodeCheckReactions.Padding = New System.Windows.Forms.Padding(0)
        Me.fracodeCheckReactions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fracodeCheckReactions.Size = New System.Drawing.Size(265, 70)
        Me.fracodeCheckReactions.TabIndex = 279
        Me.fracodeCheckReactions.TabStop = False
        Me.fracodeCheckReactions.Text = "Maximum reactions (kN)"
        '
        'lblCodeCheckReaction2Min
        '
        Me.lblCodeCheckReaction2Min.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheckReaction2Min.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheckReaction2Min.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheckReaction2Min.Location = New System.Drawing.Point(147, 39)
        Me.lblCodeCheckReaction2Min.Name = "lblCodeCheckReaction2Min"
        Me.lblCodeCheckReaction2Min.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheckReaction2Min.Size = New System.Drawing.Size(109, 16)
        Me.lblCodeCheckReaction2Min.TabIndex = 297
        '
        'lblCodeCheckReaction1Min
        '
        Me.lblCodeCheckReaction1Min.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheckReaction1Min.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheckReaction1Min.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheckReaction1Min.Location = New System.Drawing.Point(6, 39)
        Me.lblCodeCheckReaction1Min.Name = "lblCodeCheckReaction1Min"
        Me.lblCodeCheckReaction1Min.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheckReaction1Min.Size = New System.Drawing.Size(121, 16)
        Me.lblCodeCheckReaction1Min.TabIndex = 296
        '
        'lblCodeCheckReaction2Max
        '
        Me.lblCodeCheckReaction2Max.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheckReaction2Max.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheckReaction2Max.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheckReaction2Max.Location = New System.Drawing.Point(147, 18)
        Me.lblCodeCheckReaction2Max.Name = "lblCodeCheckReaction2Max"
        Me.lblCodeCheckReaction2Max.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheckReaction2Max.Size = New System.Drawing.Size(109, 16)
        Me.lblCodeCheckReaction2Max.TabIndex = 281
        '
        'lblCodeCheckReaction1Max
        '
        Me.lblCodeCheckReaction1Max.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheckReaction1Max.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheckReaction1Max.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheckReaction1Max.Location = New System.Drawing.Point(6, 18)
        Me.lblCodeCheckReaction1Max.Name = "lblCodeCheckReaction1Max"
        Me.lblCodeCheckReaction1Max.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheckReaction1Max.Size = New System.Drawing.Size(121, 16)
        Me.lblCodeCheckReaction1Max.TabIndex = 280
        '
        'fraMessages
        '
        Me.fraMessages.BackColor = System.Drawing.SystemColors.Control
        Me.fraMessages.Controls.Add(Me.lstErrors)
        Me.fraMessages.Controls.Add(Me.lstWarnings)
        Me.fraMessages.Controls.Add(Me.lbl_lstErrors)
        Me.fraMessages.Controls.Add(Me.Lbl_LstWarnings)
        Me.fraMessages.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.fraMessages.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMessages.Location = New System.Drawing.Point(12, 253)
        Me.fraMessages.Name = "fraMessages"
        Me.fraMessages.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMessages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMessages.Size = New System.Drawing.Size(415, 70)
        Me.fraMessages.TabIndex = 273
        Me.fraMessages.TabStop = False
        Me.fraMessages.Text = "Code check messages"
        '
        'lstErrors
        '
        Me.lstErrors.BackColor = System.Drawing.Color.White
        Me.lstErrors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstErrors.ForeColor = System.Drawing.Color.White
        Me.lstErrors.Location = New System.Drawing.Point(3, 36)
        Me.lstErrors.Name = "lstErrors"
        Me.lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstErrors.Size = New System.Drawing.Size(202, 30)
        Me.lstErrors.TabIndex = 275
        Me.lstErrors.Visible = False
        '
        'lstWarnings
        '
        Me.lstWarnings.BackColor = System.Drawing.Color.White
        Me.lstWarnings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstWarnings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstWarnings.Location = New System.Drawing.Point(207, 36)
        Me.lstWarnings.Name = "lstWarnings"
        Me.lstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstWarnings.Size = New System.Drawing.Size(202, 30)
        Me.lstWarnings.TabIndex = 274
        Me.lstWarnings.Visible = False
        '
        'lbl_lstErrors
        '
        Me.lbl_lstErrors.BackColor = System.Drawing.Color.Red
        Me.lbl_lstErrors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_lstErrors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_lstErrors.ForeColor = System.Drawing.Color.White
        Me.lbl_lstErrors.Location = New System.Drawing.Point(3, 18)
        Me.lbl_lstErrors.Name = "lbl_lstErrors"
        Me.lbl_lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_lstErrors.Size = New System.Drawing.Size(202, 19)
        Me.lbl_lstErrors.TabIndex = 277
        Me.lbl_lstErrors.Text = "Errors"
        Me.lbl_lstErrors.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_lstErrors.Visible = False
        '
        'Lbl_LstWarnings
        '
        Me.Lbl_LstWarnings.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_LstWarnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_LstWarnings.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_LstWarnings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_LstWarnings.Location = New System.Drawing.Point(207, 18)
        Me.Lbl_LstWarnings.Name = "Lbl_LstWarnings"
        Me.Lbl_LstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_LstWarnings.Size = New System.Drawing.Size(202, 19)
        Me.Lbl_LstWarnings.TabIndex = 276
        Me.Lbl_LstWarnings.Text = "Warnings"
        Me.Lbl_LstWarnings.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lbl_LstWarnings.Visible = False
        '
        'chkAISCphi
        '
        Me.chkAISCphi.BackColor = System.Drawing.SystemColors.Control
        Me.chkAISCphi.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAISCphi.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAISCphi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAISCphi.Location = New System.Drawing.Point(297, 66)
        Me.chkAISCphi.Name = "chkAISCphi"
        Me.chkAISCphi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAISCphi.Size = New System.Drawing.Size(124, 18)
        Me.chkAISCphi.TabIndex = 240
        Me.chkAISCphi.Text = "chkAISCphi"
        Me.chkAISCphi.UseVisualStyleBackColor = False
        Me.chkAISCphi.Visible = False
        '
        'cboCodeToUse
        '
        Me.cboCodeToUse.BackColor = System.Drawing.SystemColors.Window
        Me.cboCodeToUse.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCodeToUse.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCodeToUse.Location = New System.Drawing.Point(252, 36)
        Me.cboCodeToUse.Name = "cboCodeToUse"
        Me.cboCodeToUse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCodeToUse.Size = New System.Drawing.Size(160, 21)
        Me.cboCodeToUse.TabIndex = 239
        '
        'txtCodeCheckIn_0
        '
        Me.txtCodeCheckIn_0.AcceptsReturn = True
        Me.txtCodeCheckIn_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_0.Location = New System.Drawing.Point(33, 36)
        Me.txtCodeCheckIn_0.MaxLength = 0
        Me.txtCodeCheckIn_0.Name = "txtCodeCheckIn_0"
        Me.txtCodeCheckIn_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_0.Size = New System.Drawing.Size(34, 20)
        Me.txtCodeCheckIn_0.TabIndex = 238
        Me.txtCodeCheckIn_0.Text = "1.0"
        '
        'txtCodeCheckIn_1
        '
        Me.txtCodeCheckIn_1.AcceptsReturn = True
        Me.txtCodeCheckIn_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_1.Location = New System.Drawing.Point(102, 36)
        Me.txtCodeCheckIn_1.MaxLength = 0
        Me.txtCodeCheckIn_1.Name = "txtCodeCheckIn_1"
        Me.txtCodeCheckIn_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_1.Size = New System.Drawing.Size(34, 20)
        Me.txtCodeCheckIn_1.TabIndex = 237
        Me.txtCodeCheckIn_1.Text = "1.0"
        Me.txtCodeCheckIn_1.Visible = False
        '
        'txtCodeCheckIn_2
        '
        Me.txtCodeCheckIn_2.AcceptsReturn = True
        Me.txtCodeCheckIn_2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_2.Location = New System.Drawing.Point(171, 36)
        Me.txtCodeCheckIn_2.MaxLength = 0
        Me.txtCodeCheckIn_2.Name = "txtCodeCheckIn_2"
        Me.txtCodeCheckIn_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_2.Size = New System.Drawing.Size(37, 20)
        Me.txtCodeCheckIn_2.TabIndex = 236
        Me.txtCodeCheckIn_2.Text = "1.0"
        Me.txtCodeCheckIn_2.Visible = False
        '
        'txtCodeCheckIn_3
        '
        Me.txtCodeCheckIn_3.AcceptsReturn = True
        Me.txtCodeCheckIn_3.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_3.Location = New System.Drawing.Point(105, 60)
        Me.txtCodeCheckIn_3.MaxLength = 0
        Me.txtCodeCheckIn_3.Name = "txtCodeCheckIn_3"
        Me.txtCodeCheckIn_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_3.Size = New System.Drawing.Size(70, 20)
        Me.txtCodeCheckIn_3.TabIndex = 235
        '
        'txtCodeCheckIn_4
        '
        Me.txtCodeCheckIn_4.AcceptsReturn = True
        Me.txtCodeCheckIn_4.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_4.Location = New System.Drawing.Point(105, 81)
        Me.txtCodeCheckIn_4.MaxLength = 0
        Me.txtCodeCheckIn_4.Name = "txtCodeCheckIn_4"
        Me.txtCodeCheckIn_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_4.Size = New System.Drawing.Size(70, 20)
        Me.txtCodeCheckIn_4.TabIndex = 234
        '
        'txtCodeCheckIn_5
        '
        Me.txtCodeCheckIn_5.AcceptsReturn = True
        Me.txtCodeCheckIn_5.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_5.Location = New System.Drawing.Point(105, 102)
        Me.txtCodeCheckIn_5.MaxLength = 0
        Me.txtCodeCheckIn_5.Name = "txtCodeCheckIn_5"
        Me.txtCodeCheckIn_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_5.Size = New System.Drawing.Size(70, 20)
        Me.txtCodeCheckIn_5.TabIndex = 233
        '
        'txtCodeCheckIn_6
        '
        Me.txtCodeCheckIn_6.AcceptsReturn = True
        Me.txtCodeCheckIn_6.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_6.Location = New System.Drawing.Point(105, 123)
        Me.txtCodeCheckIn_6.MaxLength = 0
        Me.txtCodeCheckIn_6.Name = "txtCodeCheckIn_6"
        Me.txtCodeCheckIn_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_6.Size = New System.Drawing.Size(70, 20)
        Me.txtCodeCheckIn_6.TabIndex = 232
        '
        'txtCodeCheckIn_7
        '
        Me.txtCodeCheckIn_7.AcceptsReturn = True
        Me.txtCodeCheckIn_7.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_7.Location = New System.Drawing.Point(105, 144)
        Me.txtCodeCheckIn_7.MaxLength = 0
        Me.txtCodeCheckIn_7.Name = "txtCodeCheckIn_7"
        Me.txtCodeCheckIn_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_7.Size = New System.Drawing.Size(70, 20)
        Me.txtCodeCheckIn_7.TabIndex = 231
        '
        'txtCodeCheckIn_8
        '
        Me.txtCodeCheckIn_8.AcceptsReturn = True
        Me.txtCodeCheckIn_8.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_8.Location = New System.Drawing.Point(105, 165)
        Me.txtCodeCheckIn_8.MaxLength = 0
        Me.txtCodeCheckIn_8.Name = "txtCodeCheckIn_8"
        Me.txtCodeCheckIn_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_8.Size = New System.Drawing.Size(70, 20)
        Me.txtCodeCheckIn_8.TabIndex = 230
        '
        'txtCodeCheckIn_9
        '
        Me.txtCodeCheckIn_9.AcceptsReturn = True
        Me.txtCodeCheckIn_9.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_9.Location = New System.Drawing.Point(105, 186)
        Me.txtCodeCheckIn_9.MaxLength = 0
        Me.txtCodeCheckIn_9.Name = "txtCodeCheckIn_9"
        Me.txtCodeCheckIn_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_9.Size = New System.Drawing.Size(70, 20)
        Me.txtCodeCheckIn_9.TabIndex = 229
        '
        'txtCodeCheckIn_10
        '
        Me.txtCodeCheckIn_10.AcceptsReturn = True
        Me.txtCodeCheckIn_10.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_10.Location = New System.Drawing.Point(237, 294)
        Me.txtCodeCheckIn_10.MaxLength = 0
        Me.txtCodeCheckIn_10.Name = "txtCodeCheckIn_10"
        Me.txtCodeCheckIn_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_10.Size = New System.Drawing.Size(70, 20)
        Me.txtCodeCheckIn_10.TabIndex = 228
        Me.txtCodeCheckIn_10.Visible = False
        '
        'txtCodeCheckIn_11
        '
        Me.txtCodeCheckIn_11.AcceptsReturn = True
        Me.txtCodeCheckIn_11.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodeCheckIn_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodeCheckIn_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodeCheckIn_11.Location = New System.Drawing.Point(105, 219)
        Me.txtCodeCheckIn_11.MaxLength = 0
        Me.txtCodeCheckIn_11.Name = "txtCodeCheckIn_11"
        Me.txtCodeCheckIn_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodeCheckIn_11.Size = New System.Drawing.Size(70, 20)
        Me.txtCodeCheckIn_11.TabIndex = 227
        '
        'fraBMD
        '
        Me.fraBMD.BackColor = System.Drawing.SystemColors.Control
        Me.fraBMD.Controls.Add(Me.hscBMD)
        Me.fraBMD.Controls.Add(Me.picBMDCursor)
        Me.fraBMD.Controls.Add(Me.picBMD)
        Me.fraBMD.Controls.Add(Me.lblLineBMD_1)
        Me.fraBMD.Controls.Add(Me.lblLineBMD_0)
        Me.fraBMD.Controls.Add(Me.lblBMDOut_0)
        Me.fraBMD.Controls.Add(Me.lblBMDOut_1)
        Me.fraBMD.Controls.Add(Me.lblBMDOut_2)
        Me.fraBMD.Controls.Add(Me._lblBMD_4)
        Me.fraBMD.Controls.Add(Me._lblBMD_5)
        Me.fraBMD.Controls.Add(Me._lblBMD_6)
        Me.fraBMD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.fraBMD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBMD.Location = New System.Drawing.Point(438, 12)
        Me.fraBMD.Name = "fraBMD"
        Me.fraBMD.Padding = New System.Windows.Forms.Padding(0)
        Me.fraBMD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraBMD.Size = New System.Drawing.Size(265, 232)
        Me.fraBMD.TabIndex = 217
        Me.fraBMD.TabStop = False
        Me.fraBMD.Text = "Bending moments (elastic) kNm "
        '
        'hscBMD
        '
        Me.hscBMD.Cursor = System.Windows.Forms.Cursors.Default
        Me.hscBMD.LargeChange = 1
        Me.hscBMD.Location = New System.Drawing.Point(9, 165)
        Me.hscBMD.Maximum = 32767
        Me.hscBMD.Name = "hscBMD"
        Me.hscBMD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.hscBMD.Size = New System.Drawing.Size(247, 16)
        Me.hscBMD.TabIndex = 220
        Me.hscBMD.TabStop = True
        '
        'picBMDCursor
        '
        Me.picBMDCursor.BackColor = System.Drawing.SystemColors.Control
        Me.picBMDCursor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picBMDCursor.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBMDCursor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picBMDCursor.Location = New System.Drawing.Point(9, 150)
        Me.picBMDCursor.Name = "picBMDCursor"
        Me.picBMDCursor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picBMDCursor.Size = New System.Drawing.Size(247, 13)
        Me.picBMDCursor.TabIndex = 219
        Me.picBMDCursor.TabStop = False
        '
        'picBMD
        '
        Me.picBMD.BackColor = System.Drawing.Color.White
        Me.picBMD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picBMD.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBMD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picBMD.Location = New System.Drawing.Point(9, 15)
        Me.picBMD.Name = "picBMD"
        Me.picBMD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picBMD.Size = New System.Drawing.Size(247, 136)
        Me.picBMD.TabIndex = 218
        Me.picBMD.TabStop = False
        '
        'lblLineBMD_1
        '
        Me.lblLineBMD_1.BackColor = System.Drawing.Color.Red
        Me.lblLineBMD_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLineBMD_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLineBMD_1.Location = New System.Drawing.Point(228, 192)
        Me.lblLineBMD_1.Name = "lblLineBMD_1"
        Me.lblLineBMD_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLineBMD_1.Size = New System.Drawing.Size(20, 3)
        Me.lblLineBMD_1.TabIndex = 295
        '
        'lblLineBMD_0
        '
        Me.lblLineBMD_0.BackColor = System.Drawing.Color.Black
        Me.lblLineBMD_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLineBMD_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLineBMD_0.Location = New System.Drawing.Point(135, 192)
        Me.lblLineBMD_0.Name = "lblLineBMD_0"
        Me.lblLineBMD_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLineBMD_0.Size = New System.Drawing.Size(20, 3)
        Me.lblLineBMD_0.TabIndex = 294
        '
        'lblBMDOut_0
        '
        Me.lblBMDOut_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblBMDOut_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBMDOut_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBMDOut_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBMDOut_0.Location = New System.Drawing.Point(9, 201)
        Me.lblBMDOut_0.Name = "lblBMDOut_0"
        Me.lblBMDOut_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBMDOut_0.Size = New System.Drawing.Size(67, 19)
        Me.lblBMDOut_0.TabIndex = 226
        '
        'lblBMDOut_1
        '
        Me.lblBMDOut_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblBMDOut_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBMDOut_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBMDOut_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBMDOut_1.Location = New System.Drawing.Point(93, 201)
        Me.lblBMDOut_1.Name = "lblBMDOut_1"
        Me.lblBMDOut_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBMDOut_1.Size = New System.Drawing.Size(76, 19)
        Me.lblBMDOut_1.TabIndex = 225
        '
        'lblBMDOut_2
        '
        Me.lblBMDOut_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblBMDOut_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBMDOut_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBMDOut_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBMDOut_2.Location = New System.Drawing.Point(177, 201)
        Me.lblBMDOut_2.Name = "lblBMDOut_2"
        Me.lblBMDOut_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBMDOut_2.Size = New System.Drawing.Size(76, 19)
        Me.lblBMDOut_2.TabIndex = 224
        '
        '_lblBMD_4
        '
        Me._lblBMD_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblBMD_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBMD_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblBMD_4.Location = New System.Drawing.Point(9, 186)
        Me._lblBMD_4.Name = "_lblBMD_4"
        Me._lblBMD_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBMD_4.Size = New System.Drawing.Size(64, 13)
        Me._lblBMD_4.TabIndex = 223
        Me._lblBMD_4.Text = "Dist. from 1"
        '
        '_lblBMD_5
        '
        Me._lblBMD_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblBMD_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBMD_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblBMD_5.Location = New System.Drawing.Point(93, 186)
        Me._lblBMD_5.Name = "_lblBMD_5"
        Me._lblBMD_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBMD_5.Size = New System.Drawing.Size(43, 13)
        Me._lblBMD_5.TabIndex = 222
        Me._lblBMD_5.Text = "Primary."
        '
        '_lblBMD_6
        '
        Me._lblBMD_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblBMD_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBMD_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblBMD_6.Location = New System.Drawing.Point(177, 186)
        Me._lblBMD_6.Name = "_lblBMD_6"
        Me._lblBMD_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBMD_6.Size = New System.Drawing.Size(55, 13)
        Me._lblBMD_6.TabIndex = 221
        Me._lblBMD_6.Text = "Rebound"
        '
        'fraCodeCheck
        '
        Me.fraCodeCheck.BackColor = System.Drawing.SystemColors.Control
        Me.fraCodeCheck.Controls.Add(Me.cmdRunCodeCheck)
        Me.fraCodeCheck.Controls.Add(Me.cmdViewCodeCheck)
        Me.fraCodeCheck.Controls.Add(Me.lblPassFail_3)
        Me.fraCodeCheck.Controls.Add(Me.lblPassFail_2)
        Me.fraCodeCheck.Controls.Add(Me.lblPassFail_1)
        Me.fraCodeCheck.Controls.Add(Me.lblPassFail_0)
        Me.fraCodeCheck.Controls.Add(Me.lblCodeOut_3)
        Me.fraCodeCheck.Controls.Add(Me.lblCodeOut_2)
        Me.fraCodeCheck.Controls.Add(Me.lblCodeOut_1)
        Me.fraCodeCheck.Controls.Add(Me.lblCodeOut_0)
        Me.fraCodeCheck.Controls.Add(Me.lblCodeClause_0)
        Me.fraCodeCheck.Controls.Add(Me.lblCodeClause_1)
        Me.fraCodeCheck.Controls.Add(Me.lblCodeClause_2)
        Me.fraCodeCheck.Controls.Add(Me.lblCodeClause_3)
        Me.fraCodeCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCodeCheck.Location = New System.Drawing.Point(189, 90)
        Me.fraCodeCheck.Name = "fraCodeCheck"
        Me.fraCodeCheck.Padding = New System.Windows.Forms.Padding(0)
        Me.fraCodeCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCodeCheck.Size = New System.Drawing.Size(229, 121)
        Me.fraCodeCheck.TabIndex = 202
        Me.fraCodeCheck.TabStop = False
        Me.fraCodeCheck.Text = "Code check results "
        '
        'cmdRunCodeCheck
        '
        Me.cmdRunCodeCheck.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRunCodeCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRunCodeCheck.Enabled = False
        Me.cmdRunCodeCheck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRunCodeCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRunCodeCheck.Location = New System.Drawing.Point(6, 96)
        Me.cmdRunCodeCheck.Name = "cmdRunCodeCheck"
        Me.cmdRunCodeCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRunCodeCheck.Size = New System.Drawing.Size(103, 20)
        Me.cmdRunCodeCheck.TabIndex = 204
        Me.cmdRunCodeCheck.Text = "Run code check"
        Me.cmdRunCodeCheck.UseVisualStyleBackColor = False
        '
        'cmdViewCodeCheck
        '
        Me.cmdViewCodeCheck.BackColor = System.Drawing.SystemColors.Control
        Me.cmdViewCodeCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdViewCodeCheck.Enabled = False
        Me.cmdViewCodeCheck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdViewCodeCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdViewCodeCheck.Location = New System.Drawing.Point(147, 96)
        Me.cmdViewCodeCheck.Name = "cmdViewCodeCheck"
        Me.cmdViewCodeCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdViewCodeCheck.Size = New System.Drawing.Size(70, 20)
        Me.cmdViewCodeCheck.TabIndex = 203
        Me.cmdViewCodeCheck.Text = "View results"
        Me.cmdViewCodeCheck.UseVisualStyleBackColor = False
        '
        'lblPassFail_3
        '
        Me.lblPassFail_3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblPassFail_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_3.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_3.Location = New System.Drawing.Point(195, 72)
        Me.lblPassFail_3.Name = "lblPassFail_3"
        Me.lblPassFail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_3.Size = New System.Drawing.Size(19, 16)
        Me.lblPassFail_3.TabIndex = 216
        Me.lblPassFail_3.Text = "X"
        Me.lblPassFail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_3.Visible = False
        '
        'lblPassFail_2
        '
        Me.lblPassFail_2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblPassFail_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_2.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_2.Location = New System.Drawing.Point(195, 54)
        Me.lblPassFail_2.Name = "lblPassFail_2"
        Me.lblPassFail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_2.Size = New System.Drawing.Size(19, 16)
        Me.lblPassFail_2.TabIndex = 215
        Me.lblPassFail_2.Text = "X"
        Me.lblPassFail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_2.Visible = False
        '
        'lblPassFail_1
        '
        Me.lblPassFail_1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblPassFail_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_1.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_1.Location = New System.Drawing.Point(195, 36)
        Me.lblPassFail_1.Name = "lblPassFail_1"
        Me.lblPassFail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_1.Size = New System.Drawing.Size(19, 16)
        Me.lblPassFail_1.TabIndex = 214
        Me.lblPassFail_1.Text = "X"
        Me.lblPassFail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_1.Visible = False
        '
        'lblPassFail_0
        '
        Me.lblPassFail_0.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblPassFail_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_0.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_0.Location = New System.Drawing.Point(195, 18)
        Me.lblPassFail_0.Name = "lblPassFail_0"
        Me.lblPassFail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_0.Size = New System.Drawing.Size(19, 16)
        Me.lblPassFail_0.TabIndex = 213
        Me.lblPassFail_0.Text = "X"
        Me.lblPassFail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_0.Visible = False
        '
        'lblCodeOut_3
        '
        Me.lblCodeOut_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeOut_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeOut_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeOut_3.Location = New System.Drawing.Point(150, 72)
        Me.lblCodeOut_3.Name = "lblCodeOut_3"
        Me.lblCodeOut_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeOut_3.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeOut_3.TabIndex = 212
        '
        'lblCodeOut_2
        '
        Me.lblCodeOut_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeOut_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeOut_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeOut_2.Location = New System.Drawing.Point(150, 54)
        Me.lblCodeOut_2.Name = "lblCodeOut_2"
        Me.lblCodeOut_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeOut_2.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeOut_2.TabIndex = 211
        '
        'lblCodeOut_1
        '
        Me.lblCodeOut_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeOut_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeOut_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeOut_1.Location = New System.Drawing.Point(150, 36)
        Me.lblCodeOut_1.Name = "lblCodeOut_1"
        Me.lblCodeOut_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeOut_1.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeOut_1.TabIndex = 210
        '
        'lblCodeOut_0
        '
        Me.lblCodeOut_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeOut_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeOut_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeOut_0.Location = New System.Drawing.Point(150, 18)
        Me.lblCodeOut_0.Name = "lblCodeOut_0"
        Me.lblCodeOut_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeOut_0.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeOut_0.TabIndex = 209
        '
        'lblCodeClause_0
        '
        Me.lblCodeClause_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeClause_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeClause_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeClause_0.Location = New System.Drawing.Point(6, 18)
        Me.lblCodeClause_0.Name = "lblCodeClause_0"
        Me.lblCodeClause_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeClause_0.Size = New System.Drawing.Size(124, 16)
        Me.lblCodeClause_0.TabIndex = 208
        '
        'lblCodeClause_1
        '
        Me.lblCodeClause_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeClause_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeClause_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeClause_1.Location = New System.Drawing.Point(6, 36)
        Me.lblCodeClause_1.Name = "lblCodeClause_1"
        Me.lblCodeClause_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeClause_1.Size = New System.Drawing.Size(94, 16)
        Me.lblCodeClause_1.TabIndex = 207
        '
        'lblCodeClause_2
        '
        Me.lblCodeClause_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeClause_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeClause_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeClause_2.Location = New System.Drawing.Point(6, 54)
        Me.lblCodeClause_2.Name = "lblCodeClause_2"
        Me.lblCodeClause_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeClause_2.Size = New System.Drawing.Size(94, 16)
        Me.lblCodeClause_2.TabIndex = 206
        '
        'lblCodeClause_3
        '
        Me.lblCodeClause_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeClause_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeClause_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeClause_3.Location = New System.Drawing.Point(6, 72)
        Me.lblCodeClause_3.Name = "lblCodeClause_3"
        Me.lblCodeClause_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeClause_3.Size = New System.Drawing.Size(136, 16)
        Me.lblCodeClause_3.TabIndex = 205
        '
        'lbl5950In_12
        '
        Me.lbl5950In_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl5950In_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl5950In_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl5950In_12.Location = New System.Drawing.Point(198, 66)
        Me.lbl5950In_12.Name = "lbl5950In_12"
        Me.lbl5950In_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl5950In_12.Size = New System.Drawing.Size(58, 16)
        Me.lbl5950In_12.TabIndex = 284
        Me.lbl5950In_12.Text = "Fy to use"
        '
        '_lblgeneral_5
        '
        Me._lblgeneral_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblgeneral_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_5.Location = New System.Drawing.Point(15, 18)
        Me._lblgeneral_5.Name = "_lblgeneral_5"
        Me._lblgeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_5.Size = New System.Drawing.Size(97, 13)
        Me._lblgeneral_5.TabIndex = 256
        Me._lblgeneral_5.Text = "Moment modifiers :-"
        '
        'lblCodeError
        '
        Me.lblCodeError.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeError.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
