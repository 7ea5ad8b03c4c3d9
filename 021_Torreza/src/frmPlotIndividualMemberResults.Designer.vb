<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPlotIndividualMemberResults
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents pic_cursor As System.Windows.Forms.PictureBox
	Public WithEvents pic_BMD As System.Windows.Forms.PictureBox
	Public WithEvents hsc_cursor As System.Windows.Forms.HScrollBar
	Public WithEvents pic_SFD As System.Windows.Forms.PictureBox
	Public WithEvents cmd_memb_done As System.Windows.Forms.Button
	Public WithEvents lbl_nodeE As System.Windows.Forms.Label
	Public WithEvents lblSelMemberi As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lbl_nodeS As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_6 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_4 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_5 As System.Windows.Forms.Label
	Public WithEvents lbl_distance As System.Windows.Forms.Label
	Public WithEvents lbl_moment As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_7 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_8 As System.Windows.Forms.Label
	Public WithEvents lbl_shear As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlotIndividualMemberResults))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.pic_cursor = New System.Windows.Forms.PictureBox()
        Me.pic_BMD = New System.Windows.Forms.PictureBox()
        Me.hsc_cursor = New System.Windows.Forms.HScrollBar()
        Me.pic_SFD = New System.Windows.Forms.PictureBox()
        Me.cmd_memb_done = New System.Windows.Forms.Button()
        Me.lbl_nodeE = New System.Windows.Forms.Label()
        Me.lblSelMemberi = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_nodeS = New System.Windows.Forms.Label()
        Me._lblGeneral_6 = New System.Windows.Forms.Label()
        Me._lblGeneral_4 = New System.Windows.Forms.Label()
        Me._lblGeneral_5 = New System.Windows.Forms.Label()
        Me.lbl_distance = New System.Windows.Forms.Label()
        Me.lbl_moment = New System.Windows.Forms.Label()
        Me._lblGeneral_7 = New System.Windows.Forms.Label()
        Me._lblGeneral_8 = New System.Windows.Forms.Label()
        Me.lbl_shear = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.picAxial = New System.Windows.Forms.PictureBox()
        Me.lblGen = New System.Windows.Forms.Label()
        Me.lbl_axial = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopyPlot = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1.SuspendLayout()
        CType(Me.pic_cursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_BMD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_SFD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAxial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(342, 24)
        Me.MainMenu1.TabIndex = 19
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExit})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "File"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(92, 22)
        Me.mnuFileExit.Text = "Exit"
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
        'pic_cursor
        '
        Me.pic_cursor.BackColor = System.Drawing.SystemColors.Window
        Me.pic_cursor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_cursor.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic_cursor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_cursor.Location = New System.Drawing.Point(44, 375)
        Me.pic_cursor.Name = "pic_cursor"
        Me.pic_cursor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_cursor.Size = New System.Drawing.Size(212, 17)
        Me.pic_cursor.TabIndex = 4
        Me.pic_cursor.TabStop = False
        '
        'pic_BMD
        '
        Me.pic_BMD.BackColor = System.Drawing.SystemColors.Window
        Me.pic_BMD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_BMD.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic_BMD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_BMD.Location = New System.Drawing.Point(44, 249)
        Me.pic_BMD.Name = "pic_BMD"
        Me.pic_BMD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_BMD.Size = New System.Drawing.Size(209, 91)
        Me.pic_BMD.TabIndex = 3
        Me.pic_BMD.TabStop = False
        '
        'hsc_cursor
        '
        Me.hsc_cursor.Cursor = System.Windows.Forms.Cursors.Default
        Me.hsc_cursor.LargeChange = 1
        Me.hsc_cursor.Location = New System.Drawing.Point(26, 396)
        Me.hsc_cursor.Name = "hsc_cursor"
        Me.hsc_cursor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.hsc_cursor.Size = New System.Drawing.Size(248, 16)
        Me.hsc_cursor.TabIndex = 2
        Me.hsc_cursor.TabStop = True
        '
        'pic_SFD
        '
        Me.pic_SFD.BackColor = System.Drawing.SystemColors.Window
        Me.pic_SFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_SFD.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic_SFD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_SFD.Location = New System.Drawing.Point(44, 147)
        Me.pic_SFD.Name = "pic_SFD"
        Me.pic_SFD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_SFD.Size = New System.Drawing.Size(209, 88)
        Me.pic_SFD.TabIndex = 1
        Me.pic_SFD.TabStop = False
        '
        'cmd_memb_done
        '
        Me.cmd_memb_done.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_memb_done.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_memb_done.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_memb_done.Location = New System.Drawing.Point(278, 423)
        Me.cmd_memb_done.Name = "cmd_memb_done"
        Me.cmd_memb_done.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_memb_done.Size = New System.Drawing.Size(55, 22)
        Me.cmd_memb_done.TabIndex = 0
        Me.cmd_memb_done.Text = "Done"
        Me.cmd_memb_done.UseVisualStyleBackColor = True
        '
        'lbl_nodeE
        '
        Me.lbl_nodeE.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_nodeE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_nodeE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_nodeE.Location = New System.Drawing.Point(275, 354)
        Me.lbl_nodeE.Name = "lbl_nodeE"
        Me.lbl_nodeE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_nodeE.Size = New System.Drawing.Size(28, 16)
        Me.lbl_nodeE.TabIndex = 18
        Me.lbl_nodeE.Text = "Label2"
        '
        'lblSelMemberi
        '
        Me.lblSelMemberi.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelMemberi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelMemberi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelMemberi.Location = New System.Drawing.Point(119, 345)
        Me.lblSelMemberi.Name = "lblSelMemberi"
        Me.lblSelMemberi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelMemberi.Size = New System.Drawing.Size(130, 16)
        Me.lblSelMemberi.TabIndex = 17
        Me.lblSelMemberi.Text = "Label1"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(74, 345)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(52, 16)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Member : "
        '
        'lbl_nodeS
        '
        Me.lbl_nodeS.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_nodeS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_nodeS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_nodeS.Location = New System.Drawing.Point(11, 357)
        Me.lbl_nodeS.Name = "lbl_nodeS"
        Me.lbl_nodeS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_nodeS.Size = New System.Drawing.Size(22, 14)
        Me.lbl_nodeS.TabIndex = 14
        Me.lbl_nodeS.Text = " "
        '
        '_lblGeneral_6
        '
        Me._lblGeneral_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_6.Location = New System.Drawing.Point(275, 327)
        Me._lblGeneral_6.Name = "_lblGeneral_6"
        Me._lblGeneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_6.Size = New System.Drawing.Size(44, 28)
        Me._lblGeneral_6.TabIndex = 12
        Me._lblGeneral_6.Text = "end node"
        '
        '_lblGeneral_4
        '
        Me._lblGeneral_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_4.Location = New System.Drawing.Point(8, 329)
        Me._lblGeneral_4.Name = "_lblGeneral_4"
        Me._lblGeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_4.Size = New System.Drawing.Size(39, 28)
        Me._lblGeneral_4.TabIndex = 11
        Me._lblGeneral_4.Text = "start node"
        '
        '_lblGeneral_5
        '
        Me._lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_5.Location = New System.Drawing.Point(53, 417)
        Me._lblGeneral_5.Name = "_lblGeneral_5"
        Me._lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_5.Size = New System.Drawing.Size(55, 16)
        Me._lblGeneral_5.TabIndex = 10
        Me._lblGeneral_5.Text = "Distance"
        '
        'lbl_distance
        '
        Me.lbl_distance.BackColor = System.Drawing.Color.White
        Me.lbl_distance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_distance.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_distance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_distance.Location = New System.Drawing.Point(110, 417)
        Me.lbl_distance.Name = "lbl_distance"
        Me.lbl_distance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_distance.Size = New System.Drawing.Size(76, 16)
        Me.lbl_distance.TabIndex = 9
        Me.lbl_distance.Text = " "
        Me.lbl_distance.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_moment
        '
        Me.lbl_moment.BackColor = System.Drawing.Color.White
        Me.lbl_moment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_moment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_moment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_moment.Location = New System.Drawing.Point(257, 294)
        Me.lbl_moment.Name = "lbl_moment"
        Me.lbl_moment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_moment.Size = New System.Drawing.Size(73, 16)
        Me.lbl_moment.TabIndex = 8
        Me.lbl_moment.Text = " "
        Me.lbl_moment.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblGeneral_7
        '
        Me._lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_7.Location = New System.Drawing.Point(257, 279)
        Me._lblGeneral_7.Name = "_lblGeneral_7"
        Me._lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_7.Size = New System.Drawing.Size(49, 13)
        Me._lblGeneral_7.TabIndex = 7
        Me._lblGeneral_7.Text = "Moment"
        '
        '_lblGeneral_8
        '
        Me._lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_8.Location = New System.Drawing.Point(257, 171)
        Me._lblGeneral_8.Name = "_lblGeneral_8"
        Me._lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_8.Size = New System.Drawing.Size(49, 13)
        Me._lblGeneral_8.TabIndex = 6
        Me._lblGeneral_8.Text = "Shear"
        '
        'lbl_shear
        '
        Me.lbl_shear.BackColor = System.Drawing.Color.White
        Me.lbl_shear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_shear.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_shear.ForeColor = System.Drawing.Color.Black
        Me.lbl_shear.Location = New System.Drawing.Point(257, 186)
        Me.lbl_shear.Name = "lbl_shear"
        Me.lbl_shear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_shear.Size = New System.Drawing.Size(73, 16)
        Me.lbl_shear.TabIndex = 5
        Me.lbl_shear.Text = " "
        Me.lbl_shear.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'picAxial
        '
        Me.picAxial.BackColor = System.Drawing.SystemColors.Window
        Me.picAxial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAxial.Cursor = System.Windows.Forms.Cursors.Default
        Me.picAxial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picAxial.Location = New System.Drawing.Point(44, 40)
        Me.picAxial.Name = "picAxial"
        Me.picAxial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picAxial.Size = New System.Drawing.Size(209, 88)
        Me.picAxial.TabIndex = 20
        Me.picAxial.TabStop = False
        '
        'lblGen
        '
        Me.lblGen.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen.Location = New System.Drawing.Point(257, 64)
        Me.lblGen.Name = "lblGen"
        Me.lblGen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen.Size = New System.Drawing.Size(49, 13)
        Me.lblGen.TabIndex = 22
        Me.lblGen.Text = "Axial"
        '
        'lbl_axial
        '
        Me.lbl_axial.BackColor = System.Drawing.Color.White
        Me.lbl_axial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_axial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_axial.ForeColor = System.Drawing.Color.Black
        Me.lbl_axial.Location = New System.Drawing.Point(257, 79)
        Me.lbl_axial.Name = "lbl_axial"
        Me.lbl_axial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_axial.Size = New System.Drawing.Size(73, 16)
        Me.lbl_axial.TabIndex = 21
        Me.lbl_axial.Text = " "
        Me.lbl_axial.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyPlot})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(127, 26)
        '
        'mnuCopyPlot
        '
        Me.mnuCopyPlot.Name = "mnuCopyPlot"
        Me.mnuCopyPlot.Size = New System.Drawing.Size(126, 22)
        Me.mnuCopyPlot.Text = "Copy plot"
        '
        'frmPlotIndividualMemberResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(342, 457)
        Me.ControlBox = False
        Me.Controls.Add(Me.picAxial)
        Me.Controls.Add(Me.lblGen)
        Me.Controls.Add(Me.lbl_axial)
        Me.Controls.Add(Me.pic_cursor)
        Me.Controls.Add(Me.pic_BMD)
        Me.Controls.Add(Me.hsc_cursor)
        Me.Controls.Add(Me.pic_SFD)
        Me.Controls.Add(Me.cmd_memb_done)
        Me.Controls.Add(Me.lbl_nodeE)
        Me.Controls.Add(Me.lblSelMemberi)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_nodeS)
        Me.Controls.Add(Me._lblGeneral_6)
        Me.Controls.Add(Me._lblGeneral_4)
        Me.Controls.Add(Me._lblGeneral_5)
        Me.Controls.Add(Me.lbl_distance)
        Me.Controls.Add(Me.lbl_moment)
        Me.Controls.Add(Me._lblGeneral_7)
        Me.Controls.Add(Me._lblGeneral_8)
        Me.Controls.Add(Me.lbl_shear)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(169, 143)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlotIndividualMemberResults"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Member results"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.pic_cursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_BMD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_SFD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAxial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents picAxial As System.Windows.Forms.PictureBox
    Public WithEvents lblGen As System.Windows.Forms.Label
    Public WithEvents lbl_axial As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCopyPlot As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
