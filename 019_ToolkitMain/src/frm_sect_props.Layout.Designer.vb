Partial Class frm_sect_props
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_sect_props))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_exit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpProgram = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.txtSectionDesc = New System.Windows.Forms.TextBox
        Me.Combo_sect = New System.Windows.Forms.ComboBox
        Me.pic_draw = New System.Windows.Forms.PictureBox
        Me.lst_sections = New System.Windows.Forms.ListBox
        Me.cmd_return = New System.Windows.Forms.Button
        Me.txt_input_7 = New System.Windows.Forms.TextBox
        Me.txt_input_6 = New System.Windows.Forms.TextBox
        Me.txt_input_5 = New System.Windows.Forms.TextBox
        Me.txt_input_4 = New System.Windows.Forms.TextBox
        Me.txt_input_3 = New System.Windows.Forms.TextBox
        Me.txt_input_2 = New System.Windows.Forms.TextBox
        Me.txt_input_1 = New System.Windows.Forms.TextBox
        Me.txt_input_0 = New System.Windows.Forms.TextBox
        Me.CMDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.CMDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbl_sect_dat_5 = New System.Windows.Forms.Label
        Me.lbl_sect_dat_4 = New System.Windows.Forms.Label
        Me.lbl_sect_dat_3 = New System.Windows.Forms.Label
        Me.lbl_sect_dat_2 = New System.Windows.Forms.Label
        Me.lbl_sect_dat_1 = New System.Windows.Forms.Label
        Me.lbl_sect_dat_0 = New System.Windows.Forms.Label
        Me._lbl_out_14 = New System.Windows.Forms.Label
        Me.lbl_result_14 = New System.Windows.Forms.Label
        Me.lbl_defn = New System.Windows.Forms.Label
        Me.lbl_result_13 = New System.Windows.Forms.Label
        Me._lbl_out_13 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.img_sec_4 = New System.Windows.Forms.PictureBox
        Me.lbl_img_4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me._lbl_out_12 = New System.Windows.Forms.Label
        Me.lbl_result_12 = New System.Windows.Forms.Label
        Me._lbl_out_11 = New System.Windows.Forms.Label
        Me.lbl_result_11 = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.lbl_result_10 = New System.Windows.Forms.Label
        Me.lbl_result_9 = New System.Windows.Forms.Label
        Me._lbl_out_10 = New System.Windows.Forms.Label
        Me._lbl_out_9 = New System.Windows.Forms.Label
        Me.lbl_img_3 = New System.Windows.Forms.Label
        Me.lbl_img_2 = New System.Windows.Forms.Label
        Me.lbl_img_1 = New System.Windows.Forms.Label
        Me.lbl_img_0 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_error = New System.Windows.Forms.Label
        Me.lbl_result_8 = New System.Windows.Forms.Label
        Me.lbl_result_7 = New System.Windows.Forms.Label
        Me.lbl_result_6 = New System.Windows.Forms.Label
        Me.lbl_result_5 = New System.Windows.Forms.Label
        Me.lbl_result_4 = New System.Windows.Forms.Label
        Me.lbl_result_3 = New System.Windows.Forms.Label
        Me.lbl_result_2 = New System.Windows.Forms.Label
        Me.lbl_result_1 = New System.Windows.Forms.Label
        Me.lbl_result_0 = New System.Windows.Forms.Label
        Me._lbl_out_8 = New System.Windows.Forms.Label
        Me._lbl_out_7 = New System.Windows.Forms.Label
        Me._lbl_out_6 = New System.Windows.Forms.Label
        Me._lbl_out_5 = New System.Windows.Forms.Label
        Me._lbl_out_4 = New System.Windows.Forms.Label
        Me._lbl_out_3 = New System.Windows.Forms.Label
        Me._lbl_out_2 = New System.Windows.Forms.Label
        Me._lbl_out_1 = New System.Windows.Forms.Label
        Me._lbl_out_0 = New System.Windows.Forms.Label
        Me.lbl_input_7 = New System.Windows.Forms.Label
        Me.lbl_input_6 = New System.Windows.Forms.Label
        Me.lbl_input_5 = New System.Windows.Forms.Label
        Me.lbl_input_4 = New System.Windows.Forms.Label
        Me.lbl_input_3 = New System.Windows.Forms.Label
        Me.lbl_input_2 = New System.Windows.Forms.Label
        Me.lbl_input_1 = New System.Windows.Forms.Label
        Me.lbl_input_0 = New System.Windows.Forms.Label
        Me.img_sec_3 = New System.Windows.Forms.PictureBox
        Me.img_sec_2 = New System.Windows.Forms.PictureBox
        Me.img_sec_1 = New System.Windows.Forms.PictureBox
        Me.img_sec_0 = New System.Windows.Forms.PictureBox
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.rtxtResults = New System.Windows.Forms.RichTextBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnCopyRTB = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        CType(Me.pic_draw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_sec_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_sec_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_sec_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_sec_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_sec_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM, Me.mnu_exit, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(3, 1, 0, 1)
        Me.MainMenu1.Size = New System.Drawing.Size(915, 24)
        Me.MainMenu1.TabIndex = 74
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExit})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 22)
        Me.mnuFileM.Text = "File"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(93, 22)
        Me.mnuFileExit.Text = "Exit"
        '
        'mnuPrintM
        '
        Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
        Me.mnuPrintM.Name = "mnuPrintM"
        Me.mnuPrintM.Size = New System.Drawing.Size(89, 22)
        Me.mnuPrintM.Text = "&Print output  "
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(159, 38)
        Me.mnuPrint.Text = "Print"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        Me.mnuPrintPreview.Size = New System.Drawing.Size(159, 38)
        Me.mnuPrintPreview.Text = "Print preview"
        '
        'mnu_exit
        '
        Me.mnu_exit.Name = "mnu_exit"
        Me.mnu_exit.Size = New System.Drawing.Size(38, 22)
        Me.mnu_exit.Text = "&Exit"
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpProgram, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(44, 22)
        Me.mnuHelpM.Text = "Help"
        '
        'mnuHelpProgram
        '
        Me.mnuHelpProgram.Name = "mnuHelpProgram"
        Me.mnuHelpProgram.Size = New System.Drawing.Size(120, 22)
        Me.mnuHelpProgram.Text = "Program"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(120, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'txtSectionDesc
        '
        Me.txtSectionDesc.AcceptsReturn = True
        Me.txtSectionDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtSectionDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSectionDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSectionDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSectionDesc.Location = New System.Drawing.Point(6, 396)
        Me.txtSectionDesc.MaxLength = 0
        Me.txtSectionDesc.Name = "txtSectionDesc"
        Me.txtSectionDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSectionDesc.Size = New System.Drawing.Size(193, 20)
        Me.txtSectionDesc.TabIndex = 66
        '
        'Combo_sect
        '
        Me.Combo_sect.BackColor = System.Drawing.Color.White
        Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_sect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_sect.Location = New System.Drawing.Point(492, 219)
        Me.Combo_sect.Name = "Combo_sect"
        Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_sect.Size = New System.Drawing.Size(139, 22)
        Me.Combo_sect.TabIndex = 59
        '
        'pic_draw
        '
        Me.pic_draw.BackColor = System.Drawing.Color.White
        Me.pic_draw.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic_draw.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic_draw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic_draw.Location = New System.Drawing.Point(390, 205)
        Me.pic_draw.Name = "pic_draw"
        Me.pic_draw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_draw.Size = New System.Drawing.Size(100, 100)
        Me.pic_draw.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pic_draw.TabIndex = 52
        Me.pic_draw.TabStop = False
        '
        'lst_sections
        '
        Me.lst_sections.BackColor = System.Drawing.SystemColors.Window
        Me.lst_sections.Cursor = System.Windows.Forms.Cursors.Default
        Me.lst_sections.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lst_sections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lst_sections.Location = New System.Drawing.Point(492, 240)
        Me.lst_sections.Name = "lst_sections"
        Me.lst_sections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lst_sections.Size = New System.Drawing.Size(139, 225)
        Me.lst_sections.TabIndex = 49
        '
        'cmd_return
        '
        Me.cmd_return.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_return.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_return.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_return.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_return.Location = New System.Drawing.Point(396, 435)
        Me.cmd_return.Name = "cmd_return"
        Me.cmd_return.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_return.Size = New System.Drawing.Size(94, 25)
        Me.cmd_return.TabIndex = 8
        Me.cmd_return.Text = "Return to main menu"
        Me.cmd_return.UseVisualStyleBackColor = True
        Me.cmd_return.Visible = False
        '
        'txt_input_7
        '
        Me.txt_input_7.AcceptsReturn = True
        Me.txt_input_7.BackColor = System.Drawing.Color.White
        Me.txt_input_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_7.Location = New System.Drawing.Point(123, 333)
        Me.txt_input_7.MaxLength = 0
        Me.txt_input_7.Name = "txt_input_7"
        Me.txt_input_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_7.Size = New System.Drawing.Size(64, 20)
        Me.txt_input_7.TabIndex = 7
        Me.txt_input_7.Text = " "
        Me.txt_input_7.Visible = False
        '
        'txt_input_6
        '
        Me.txt_input_6.AcceptsReturn = True
        Me.txt_input_6.BackColor = System.Drawing.Color.White
        Me.txt_input_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_6.Location = New System.Drawing.Point(123, 312)
        Me.txt_input_6.MaxLength = 0
        Me.txt_input_6.Name = "txt_input_6"
        Me.txt_input_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_6.Size = New System.Drawing.Size(64, 20)
        Me.txt_input_6.TabIndex = 6
        Me.txt_input_6.Text = " "
        Me.txt_input_6.Visible = False
        '
        'txt_input_5
        '
        Me.txt_input_5.AcceptsReturn = True
        Me.txt_input_5.BackColor = System.Drawing.Color.White
        Me.txt_input_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_5.Location = New System.Drawing.Point(123, 291)
        Me.txt_input_5.MaxLength = 0
        Me.txt_input_5.Name = "txt_input_5"
        Me.txt_input_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_5.Size = New System.Drawing.Size(64, 20)
        Me.txt_input_5.TabIndex = 5
        Me.txt_input_5.Text = " "
        '
        'txt_input_4
        '
        Me.txt_input_4.AcceptsReturn = True
        Me.txt_input_4.BackColor = System.Drawing.Color.White
        Me.txt_input_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_4.Location = New System.Drawing.Point(123, 270)
        Me.txt_input_4.MaxLength = 0
        Me.txt_input_4.Name = "txt_input_4"
        Me.txt_input_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_4.Size = New System.Drawing.Size(64, 20)
        Me.txt_input_4.TabIndex = 4
        Me.txt_input_4.Text = " "
        '
        'txt_input_3
        '
        Me.txt_input_3.AcceptsReturn = True
        Me.txt_input_3.BackColor = System.Drawing.Color.White
        Me.txt_input_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_3.Location = New System.Drawing.Point(123, 249)
        Me.txt_input_3.MaxLength = 0
        Me.txt_input_3.Name = "txt_input_3"
        Me.txt_input_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_3.Size = New System.Drawing.Size(64, 20)
        Me.txt_input_3.TabIndex = 3
        Me.txt_input_3.Text = " "
        '
        'txt_input_2
        '
        Me.txt_input_2.AcceptsReturn = True
        Me.txt_input_2.BackColor = System.Drawing.Color.White
        Me.txt_input_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_2.Location = New System.Drawing.Point(123, 228)
        Me.txt_input_2.MaxLength = 0
        Me.txt_input_2.Name = "txt_input_2"
        Me.txt_input_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_2.Size = New System.Drawing.Size(64, 20)
        Me.txt_input_2.TabIndex = 2
        Me.txt_input_2.Text = " "
        '
        'txt_input_1
        '
        Me.txt_input_1.AcceptsReturn = True
        Me.txt_input_1.BackColor = System.Drawing.Color.White
        Me.txt_input_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_1.Location = New System.Drawing.Point(123, 207)
        Me.txt_input_1.MaxLength = 0
        Me.txt_input_1.Name = "txt_input_1"
        Me.txt_input_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_1.Size = New System.Drawing.Size(64, 20)
        Me.txt_input_1.TabIndex = 1
        Me.txt_input_1.Text = " "
        '
        'txt_input_0
        '
        Me.txt_input_0.AcceptsReturn = True
        Me.txt_input_0.BackColor = System.Drawing.Color.White
        Me.txt_input_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_input_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_input_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_input_0.Location = New System.Drawing.Point(123, 186)
        Me.txt_input_0.MaxLength = 0
        Me.txt_input_0.Name = "txt_input_0"
        Me.txt_input_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_input_0.Size = New System.Drawing.Size(64, 20)
        Me.txt_input_0.TabIndex = 0
        Me.txt_input_0.Text = " "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(3, 378)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(189, 13)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "Section description included in printout"
        '
        'lbl_sect_dat_5
        '
        Me.lbl_sect_dat_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sect_dat_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sect_dat_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sect_dat_5.Location = New System.Drawing.Point(393, 402)
        Me.lbl_sect_dat_5.Name = "lbl_sect_dat_5"
        Me.lbl_sect_dat_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sect_dat_5.Size = New System.Drawing.Size(92, 13)
        Me.lbl_sect_dat_5.TabIndex = 65
        Me.lbl_sect_dat_5.Text = " "
        '
        'lbl_sect_dat_4
        '
        Me.lbl_sect_dat_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sect_dat_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sect_dat_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sect_dat_4.Location = New System.Drawing.Point(391, 380)
        Me.lbl_sect_dat_4.Name = "lbl_sect_dat_4"
        Me.lbl_sect_dat_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sect_dat_4.Size = New System.Drawing.Size(95, 13)
        Me.lbl_sect_dat_4.TabIndex = 64
        '
        'lbl_sect_dat_3
        '
        Me.lbl_sect_dat_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sect_dat_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sect_dat_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sect_dat_3.Location = New System.Drawing.Point(391, 362)
        Me.lbl_sect_dat_3.Name = "lbl_sect_dat_3"
        Me.lbl_sect_dat_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sect_dat_3.Size = New System.Drawing.Size(95, 13)
        Me.lbl_sect_dat_3.TabIndex = 63
        '
        'lbl_sect_dat_2
        '
        Me.lbl_sect_dat_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sect_dat_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sect_dat_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sect_dat_2.Location = New System.Drawing.Point(391, 344)
        Me.lbl_sect_dat_2.Name = "lbl_sect_dat_2"
        Me.lbl_sect_dat_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sect_dat_2.Size = New System.Drawing.Size(95, 13)
        Me.lbl_sect_dat_2.TabIndex = 62
        '
        'lbl_sect_dat_1
        '
        Me.lbl_sect_dat_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sect_dat_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sect_dat_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sect_dat_1.Location = New System.Drawing.Point(391, 326)
        Me.lbl_sect_dat_1.Name = "lbl_sect_dat_1"
        Me.lbl_sect_dat_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sect_dat_1.Size = New System.Drawing.Size(95, 13)
        Me.lbl_sect_dat_1.TabIndex = 61
        '
        'lbl_sect_dat_0
        '
        Me.lbl_sect_dat_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sect_dat_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sect_dat_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sect_dat_0.Location = New System.Drawing.Point(391, 308)
        Me.lbl_sect_dat_0.Name = "lbl_sect_dat_0"
        Me.lbl_sect_dat_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sect_dat_0.Size = New System.Drawing.Size(95, 13)
        Me.lbl_sect_dat_0.TabIndex = 60
        '
        '_lbl_out_14
        '
        Me._lbl_out_14.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_14.Location = New System.Drawing.Point(216, 441)
        Me._lbl_out_14.Name = "_lbl_out_14"
        Me._lbl_out_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_14.Size = New System.Drawing.Size(67, 13)
        Me._lbl_out_14.TabIndex = 58
        Me._lbl_out_14.Text = "J (torsion)"
        '
        'lbl_result_14
        '
        Me.lbl_result_14.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_14.Location = New System.Drawing.Point(276, 441)
        Me.lbl_result_14.Name = "lbl_result_14"
        Me.lbl_result_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_14.Size = New System.Drawing.Size(109, 13)
        Me.lbl_result_14.TabIndex = 57
        Me.lbl_result_14.Text = " "
        Me.lbl_result_14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_defn
        '
        Me.lbl_defn.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_defn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_defn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_defn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_defn.Location = New System.Drawing.Point(528, 43)
        Me.lbl_defn.Name = "lbl_defn"
        Me.lbl_defn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_defn.Size = New System.Drawing.Size(103, 17)
        Me.lbl_defn.TabIndex = 56
        Me.lbl_defn.Text = "Definitions"
        Me.lbl_defn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_result_13
        '
        Me.lbl_result_13.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_13.Location = New System.Drawing.Point(255, 423)
        Me.lbl_result_13.Name = "lbl_result_13"
        Me.lbl_result_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_13.Size = New System.Drawing.Size(130, 13)
        Me.lbl_result_13.TabIndex = 55
        Me.lbl_result_13.Text = " "
        Me.lbl_result_13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_out_13
        '
        Me._lbl_out_13.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_13.Location = New System.Drawing.Point(216, 420)
        Me._lbl_out_13.Name = "_lbl_out_13"
        Me._lbl_out_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_13.Size = New System.Drawing.Size(64, 13)
        Me._lbl_out_13.TabIndex = 54
        Me._lbl_out_13.Text = "Iwarp"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(390, 185)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(98, 19)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Section"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'img_sec_4
        '
        Me.img_sec_4.BackColor = System.Drawing.Color.White
        Me.img_sec_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_sec_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_sec_4.Image = CType(resources.GetObject("img_sec_4.Image"), System.Drawing.Image)
        Me.img_sec_4.Location = New System.Drawing.Point(423, 63)
        Me.img_sec_4.Name = "img_sec_4"
        Me.img_sec_4.Size = New System.Drawing.Size(104, 104)
        Me.img_sec_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.img_sec_4.TabIndex = 68
        Me.img_sec_4.TabStop = False
        '
        'lbl_img_4
        '
        Me.lbl_img_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_img_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_img_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_img_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_img_4.Location = New System.Drawing.Point(423, 165)
        Me.lbl_img_4.Name = "lbl_img_4"
        Me.lbl_img_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_img_4.Size = New System.Drawing.Size(103, 10)
        Me.lbl_img_4.TabIndex = 51
        Me.lbl_img_4.Text = " "
        Me.lbl_img_4.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(492, 186)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(139, 34)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Select standard sections  NOTE: Units are mm"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_out_12
        '
        Me._lbl_out_12.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_12.Location = New System.Drawing.Point(216, 402)
        Me._lbl_out_12.Name = "_lbl_out_12"
        Me._lbl_out_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_12.Size = New System.Drawing.Size(54, 13)
        Me._lbl_out_12.TabIndex = 48
        Me._lbl_out_12.Text = "y bar"
        '
        'lbl_result_12
        '
        Me.lbl_result_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_12.Location = New System.Drawing.Point(288, 402)
        Me.lbl_result_12.Name = "lbl_result_12"
        Me.lbl_result_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_12.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_12.TabIndex = 47
        Me.lbl_result_12.Text = " "
        Me.lbl_result_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_out_11
        '
        Me._lbl_out_11.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_11.Location = New System.Drawing.Point(216, 384)
        Me._lbl_out_11.Name = "_lbl_out_11"
        Me._lbl_out_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_11.Size = New System.Drawing.Size(34, 13)
        Me._lbl_out_11.TabIndex = 46
        Me._lbl_out_11.Text = "x bar"
        '
        'lbl_result_11
        '
        Me.lbl_result_11.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_11.Location = New System.Drawing.Point(288, 384)
        Me.lbl_result_11.Name = "lbl_result_11"
        Me.lbl_result_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_11.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_11.TabIndex = 45
        Me.lbl_result_11.Text = " "
        Me.lbl_result_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Image1
        '
        Me.Image1.BackColor = System.Drawing.Color.White
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(528, 63)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(104, 104)
        Me.Image1.TabIndex = 69
        Me.Image1.TabStop = False
        '
        'lbl_result_10
        '
        Me.lbl_result_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_10.Location = New System.Drawing.Point(288, 366)
        Me.lbl_result_10.Name = "lbl_result_10"
        Me.lbl_result_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_10.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_10.TabIndex = 44
        Me.lbl_result_10.Text = " "
        Me.lbl_result_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_result_9
        '
        Me.lbl_result_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_9.Location = New System.Drawing.Point(288, 348)
        Me.lbl_result_9.Name = "lbl_result_9"
        Me.lbl_result_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_9.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_9.TabIndex = 43
        Me.lbl_result_9.Text = " "
        Me.lbl_result_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_out_10
        '
        Me._lbl_out_10.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_10.Location = New System.Drawing.Point(216, 366)
        Me._lbl_out_10.Name = "_lbl_out_10"
        Me._lbl_out_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_10.Size = New System.Drawing.Size(34, 13)
        Me._lbl_out_10.TabIndex = 42
        Me._lbl_out_10.Text = "r yy"
        '
        '_lbl_out_9
        '
        Me._lbl_out_9.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_9.Location = New System.Drawing.Point(216, 348)
        Me._lbl_out_9.Name = "_lbl_out_9"
        Me._lbl_out_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_9.Size = New System.Drawing.Size(34, 13)
        Me._lbl_out_9.TabIndex = 41
        Me._lbl_out_9.Text = "r xx"
        '
        'lbl_img_3
        '
        Me.lbl_img_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_img_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_img_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_img_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_img_3.Location = New System.Drawing.Point(318, 165)
        Me.lbl_img_3.Name = "lbl_img_3"
        Me.lbl_img_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_img_3.Size = New System.Drawing.Size(103, 10)
        Me.lbl_img_3.TabIndex = 40
        Me.lbl_img_3.Text = " "
        Me.lbl_img_3.Visible = False
        '
        'lbl_img_2
        '
        Me.lbl_img_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_img_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_img_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_img_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_img_2.Location = New System.Drawing.Point(213, 165)
        Me.lbl_img_2.Name = "lbl_img_2"
        Me.lbl_img_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_img_2.Size = New System.Drawing.Size(103, 10)
        Me.lbl_img_2.TabIndex = 39
        Me.lbl_img_2.Text = " "
        Me.lbl_img_2.Visible = False
        '
        'lbl_img_1
        '
        Me.lbl_img_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_img_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_img_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_img_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_img_1.Location = New System.Drawing.Point(108, 165)
        Me.lbl_img_1.Name = "lbl_img_1"
        Me.lbl_img_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_img_1.Size = New System.Drawing.Size(103, 10)
        Me.lbl_img_1.TabIndex = 38
        Me.lbl_img_1.Text = " "
        Me.lbl_img_1.Visible = False
        '
        'lbl_img_0
        '
        Me.lbl_img_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_img_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_img_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_img_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_img_0.Location = New System.Drawing.Point(3, 165)
        Me.lbl_img_0.Name = "lbl_img_0"
        Me.lbl_img_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_img_0.Size = New System.Drawing.Size(103, 10)
        Me.lbl_img_0.TabIndex = 37
        Me.lbl_img_0.Text = " "
        Me.lbl_img_0.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(9, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(415, 16)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Click on selected section shape or select standard section from list."
        '
        'lbl_error
        '
        Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_error.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_error.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_error.ForeColor = System.Drawing.Color.White
        Me.lbl_error.Location = New System.Drawing.Point(6, 432)
        Me.lbl_error.Name = "lbl_error"
        Me.lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_error.Size = New System.Drawing.Size(196, 19)
        Me.lbl_error.TabIndex = 35
        Me.lbl_error.Text = " "
        Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_result_8
        '
        Me.lbl_result_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_8.Location = New System.Drawing.Point(288, 330)
        Me.lbl_result_8.Name = "lbl_result_8"
        Me.lbl_result_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_8.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_8.TabIndex = 34
        Me.lbl_result_8.Text = " "
        Me.lbl_result_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_result_7
        '
        Me.lbl_result_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_7.Location = New System.Drawing.Point(288, 312)
        Me.lbl_result_7.Name = "lbl_result_7"
        Me.lbl_result_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_7.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_7.TabIndex = 33
        Me.lbl_result_7.Text = " "
        Me.lbl_result_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_result_6
        '
        Me.lbl_result_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_6.Location = New System.Drawing.Point(288, 294)
        Me.lbl_result_6.Name = "lbl_result_6"
        Me.lbl_result_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_6.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_6.TabIndex = 32
        Me.lbl_result_6.Text = " "
        Me.lbl_result_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_result_5
        '
        Me.lbl_result_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_5.Location = New System.Drawing.Point(288, 276)
        Me.lbl_result_5.Name = "lbl_result_5"
        Me.lbl_result_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_5.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_5.TabIndex = 31
        Me.lbl_result_5.Text = " "
        Me.lbl_result_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_result_4
        '
        Me.lbl_result_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_4.Location = New System.Drawing.Point(288, 258)
        Me.lbl_result_4.Name = "lbl_result_4"
        Me.lbl_result_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_4.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_4.TabIndex = 30
        Me.lbl_result_4.Text = " "
        Me.lbl_result_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_result_3
        '
        Me.lbl_result_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_3.Location = New System.Drawing.Point(288, 240)
        Me.lbl_result_3.Name = "lbl_result_3"
        Me.lbl_result_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_3.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_3.TabIndex = 29
        Me.lbl_result_3.Text = " "
        Me.lbl_result_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_result_2
        '
        Me.lbl_result_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_2.Location = New System.Drawing.Point(288, 222)
        Me.lbl_result_2.Name = "lbl_result_2"
        Me.lbl_result_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_2.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_2.TabIndex = 28
        Me.lbl_result_2.Text = " "
        Me.lbl_result_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_result_1
        '
        Me.lbl_result_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_1.Location = New System.Drawing.Point(288, 204)
        Me.lbl_result_1.Name = "lbl_result_1"
        Me.lbl_result_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_1.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_1.TabIndex = 27
        Me.lbl_result_1.Text = " "
        Me.lbl_result_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_result_0
        '
        Me.lbl_result_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_result_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_result_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_result_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_result_0.Location = New System.Drawing.Point(288, 186)
        Me.lbl_result_0.Name = "lbl_result_0"
        Me.lbl_result_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_result_0.Size = New System.Drawing.Size(97, 13)
        Me.lbl_result_0.TabIndex = 26
        Me.lbl_result_0.Text = " "
        Me.lbl_result_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_out_8
        '
        Me._lbl_out_8.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_8.Location = New System.Drawing.Point(216, 330)
        Me._lbl_out_8.Name = "_lbl_out_8"
        Me._lbl_out_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_8.Size = New System.Drawing.Size(79, 13)
        Me._lbl_out_8.TabIndex = 25
        Me._lbl_out_8.Text = "S yy (plastic)"
        '
        '_lbl_out_7
        '
        Me._lbl_out_7.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_7.Location = New System.Drawing.Point(216, 312)
        Me._lbl_out_7.Name = "_lbl_out_7"
        Me._lbl_out_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_7.Size = New System.Drawing.Size(79, 13)
        Me._lbl_out_7.TabIndex = 24
        Me._lbl_out_7.Text = "S xx (plastic)"
        '
        '_lbl_out_6
        '
        Me._lbl_out_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_6.Location = New System.Drawing.Point(216, 294)
        Me._lbl_out_6.Name = "_lbl_out_6"
        Me._lbl_out_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_6.Size = New System.Drawing.Size(67, 13)
        Me._lbl_out_6.TabIndex = 23
        Me._lbl_out_6.Text = "Z yy (right)"
        '
        '_lbl_out_5
        '
        Me._lbl_out_5.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_5.Location = New System.Drawing.Point(216, 276)
        Me._lbl_out_5.Name = "_lbl_out_5"
        Me._lbl_out_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_5.Size = New System.Drawing.Size(67, 13)
        Me._lbl_out_5.TabIndex = 22
        Me._lbl_out_5.Text = "Z yy (left)"
        '
        '_lbl_out_4
        '
        Me._lbl_out_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_4.Location = New System.Drawing.Point(216, 258)
        Me._lbl_out_4.Name = "_lbl_out_4"
        Me._lbl_out_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_4.Size = New System.Drawing.Size(67, 13)
        Me._lbl_out_4.TabIndex = 21
        Me._lbl_out_4.Text = "Z xx (bottom)"
        '
        '_lbl_out_3
        '
        Me._lbl_out_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_3.Location = New System.Drawing.Point(216, 240)
        Me._lbl_out_3.Name = "_lbl_out_3"
        Me._lbl_out_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_3.Size = New System.Drawing.Size(67, 13)
        Me._lbl_out_3.TabIndex = 20
        Me._lbl_out_3.Text = "Z xx (top)"
        '
        '_lbl_out_2
        '
        Me._lbl_out_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_2.Location = New System.Drawing.Point(216, 222)
        Me._lbl_out_2.Name = "_lbl_out_2"
        Me._lbl_out_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_2.Size = New System.Drawing.Size(67, 13)
        Me._lbl_out_2.TabIndex = 19
        Me._lbl_out_2.Text = "I yy  "
        '
        '_lbl_out_1
        '
        Me._lbl_out_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_1.Location = New System.Drawing.Point(216, 204)
        Me._lbl_out_1.Name = "_lbl_out_1"
        Me._lbl_out_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_1.Size = New System.Drawing.Size(67, 13)
        Me._lbl_out_1.TabIndex = 18
        Me._lbl_out_1.Text = "I xx  "
        '
        '_lbl_out_0
        '
        Me._lbl_out_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_out_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_out_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_out_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_out_0.Location = New System.Drawing.Point(216, 186)
        Me._lbl_out_0.Name = "_lbl_out_0"
        Me._lbl_out_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_out_0.Size = New System.Drawing.Size(67, 13)
        Me._lbl_out_0.TabIndex = 17
        Me._lbl_out_0.Text = "Area"
        '
        'lbl_input_7
        '
        Me.lbl_input_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_input_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_input_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_input_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_input_7.Location = New System.Drawing.Point(9, 333)
        Me.lbl_input_7.Name = "lbl_input_7"
        Me.lbl_input_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_input_7.Size = New System.Drawing.Size(103, 16)
        Me.lbl_input_7.TabIndex = 16
        Me.lbl_input_7.Text = "Offset                 xt"
        Me.lbl_input_7.Visible = False
        '
        'lbl_input_6
        '
        Me.lbl_input_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_input_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_input_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_input_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_input_6.Location = New System.Drawing.Point(9, 312)
        Me.lbl_input_6.Name = "lbl_input_6"
        Me.lbl_input_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_input_6.Size = New System.Drawing.Size(103, 16)
        Me.lbl_input_6.TabIndex = 15
        Me.lbl_input_6.Text = "Offset                x1"
        Me.lbl_input_6.Visible = False
        '
        'lbl_input_5
        '
        Me.lbl_input_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_input_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_input_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_input_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_input_5.Location = New System.Drawing.Point(9, 291)
        Me.lbl_input_5.Name = "lbl_input_5"
        Me.lbl_input_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_input_5.Size = New System.Drawing.Size(103, 16)
        Me.lbl_input_5.TabIndex = 14
        Me.lbl_input_5.Text = "Bottom flange    T2"
        '
        'lbl_input_4
        '
        Me.lbl_input_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_input_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_input_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_input_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_input_4.Location = New System.Drawing.Point(9, 270)
        Me.lbl_input_4.Name = "lbl_input_4"
        Me.lbl_input_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_input_4.Size = New System.Drawing.Size(106, 16)
        Me.lbl_input_4.TabIndex = 13
        Me.lbl_input_4.Text = "Bottom flange    B2"
        '
        'lbl_input_3
        '
        Me.lbl_input_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_input_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_input_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_input_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_input_3.Location = New System.Drawing.Point(9, 249)
        Me.lbl_input_3.Name = "lbl_input_3"
        Me.lbl_input_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_input_3.Size = New System.Drawing.Size(103, 16)
        Me.lbl_input_3.TabIndex = 12
        Me.lbl_input_3.Text = "Web                   t"
        '
        'lbl_input_2
        '
        Me.lbl_input_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_input_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_input_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_input_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_input_2.Location = New System.Drawing.Point(9, 228)
        Me.lbl_input_2.Name = "lbl_input_2"
        Me.lbl_input_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_input_2.Size = New System.Drawing.Size(103, 16)
        Me.lbl_input_2.TabIndex = 11
        Me.lbl_input_2.Text = "thickness           T1"
        '
        'lbl_input_1
        '
        Me.lbl_input_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_input_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_input_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_input_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_input_1.Location = New System.Drawing.Point(9, 207)
        Me.lbl_input_1.Name = "lbl_input_1"
        Me.lbl_input_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_input_1.Size = New System.Drawing.Size(103, 16)
        Me.lbl_input_1.TabIndex = 10
        Me.lbl_input_1.Text = "Top flange         B1"
        '
        'lbl_input_0
        '
        Me.lbl_input_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_input_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_input_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_input_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_input_0.Location = New System.Drawing.Point(9, 186)
        Me.lbl_input_0.Name = "lbl_input_0"
        Me.lbl_input_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_input_0.Size = New System.Drawing.Size(103, 16)
        Me.lbl_input_0.TabIndex = 9
        Me.lbl_input_0.Text = "Overall depth     D"
        '
        'img_sec_3
        '
        Me.img_sec_3.BackColor = System.Drawing.Color.White
        Me.img_sec_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_sec_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_sec_3.Image = CType(resources.GetObject("img_sec_3.Image"), System.Drawing.Image)
        Me.img_sec_3.Location = New System.Drawing.Point(318, 63)
        Me.img_sec_3.Name = "img_sec_3"
        Me.img_sec_3.Size = New System.Drawing.Size(104, 104)
        Me.img_sec_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.img_sec_3.TabIndex = 70
        Me.img_sec_3.TabStop = False
        '
        'img_sec_2
        '
        Me.img_sec_2.BackColor = System.Drawing.Color.White
        Me.img_sec_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_sec_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_sec_2.Image = CType(resources.GetObject("img_sec_2.Image"), System.Drawing.Image)
        Me.img_sec_2.Location = New System.Drawing.Point(213, 63)
        Me.img_sec_2.Name = "img_sec_2"
        Me.img_sec_2.Size = New System.Drawing.Size(104, 104)
        Me.img_sec_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.img_sec_2.TabIndex = 71
        Me.img_sec_2.TabStop = False
        '
        'img_sec_1
        '
        Me.img_sec_1.BackColor = System.Drawing.Color.White
        Me.img_sec_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_sec_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_sec_1.Image = CType(resources.GetObject("img_sec_1.Image"), System.Drawing.Image)
        Me.img_sec_1.Location = New System.Drawing.Point(108, 63)
        Me.img_sec_1.Name = "img_sec_1"
        Me.img_sec_1.Size = New System.Drawing.Size(104, 104)
        Me.img_sec_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.img_sec_1.TabIndex = 72
        Me.img_sec_1.TabStop = False
        '
        'img_sec_0
        '
        Me.img_sec_0.BackColor = System.Drawing.Color.White
        Me.img_sec_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_sec_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_sec_0.Image = CType(resources.GetObject("img_sec_0.Image"), System.Drawing.Image)
        Me.img_sec_0.Location = New System.Drawing.Point(3, 63)
        Me.img_sec_0.Name = "img_sec_0"
        Me.img_sec_0.Size = New System.Drawing.Size(104, 104)
        Me.img_sec_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.img_sec_0.TabIndex = 73
        Me.img_sec_0.TabStop = False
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
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'rtxtResults
        '
        Me.rtxtResults.AcceptsTab = True
        Me.rtxtResults.AutoWordSelection = True
        Me.rtxtResults.ContextMenuStrip = Me.ContextMenuStrip1
        Me.rtxtResults.Location = New System.Drawing.Point(649, 63)
        Me.rtxtResults.Name = "rtxtResults"
        Me.rtxtResults.Size = New System.Drawing.Size(251, 402)
        Me.rtxtResults.TabIndex = 76
        Me.rtxtResults.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.CopyToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(156, 48)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.SelectAllToolStripMenuItem.Text = "Copy all"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.CopyToolStripMenuItem.Text = "Copy  selection"
        '
        'btnCopyRTB
        '
        Me.btnCopyRTB.Location = New System.Drawing.Point(859, 33)
        Me.btnCopyRTB.Name = "btnCopyRTB"
        Me.btnCopyRTB.Size = New System.Drawing.Size(111, 24)
        Me.btnCopyRTB.TabIndex = 78
        Me.btnCopyRTB.Text = "Copy selected text"
        Me.btnCopyRTB.UseVisualStyleBackColor = True
        Me.btnCopyRTB.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(650, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 14)
        Me.Label3.TabIndex = 79
        Me.Label3.Text = "Results as text"
        '
        'frm_sect_props
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(915, 471)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnCopyRTB)
        Me.Controls.Add(Me.rtxtResults)
        Me.Controls.Add(Me.txtSectionDesc)
        Me.Controls.Add(Me.Combo_sect)
        Me.Controls.Add(Me.pic_draw)
        Me.Controls.Add(Me.lst_sections)
        Me.Controls.Add(Me.cmd_return)
        Me.Controls.Add(Me.txt_input_7)
        Me.Controls.Add(Me.txt_input_6)
        Me.Controls.Add(Me.txt_input_5)
        Me.Controls.Add(Me.txt_input_4)
        Me.Controls.Add(Me.txt_input_3)
        Me.Controls.Add(Me.txt_input_2)
        Me.Controls.Add(Me.txt_input_1)
        Me.Controls.Add(Me.txt_input_0)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbl_sect_dat_5)
        Me.Controls.Add(Me.lbl_sect_dat_4)
        Me.Controls.Add(Me.lbl_sect_dat_3)
        Me.Controls.Add(Me.lbl_sect_dat_2)
        Me.Controls.Add(Me.lbl_sect_dat_1)
        Me.Controls.Add(Me.lbl_sect_dat_0)
        Me.Controls.Add(Me._lbl_out_14)
        Me.Controls.Add(Me.lbl_result_14)
        Me.Controls.Add(Me.lbl_defn)
        Me.Controls.Add(Me.lbl_result_13)
        Me.Controls.Add(Me._lbl_out_13)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.img_sec_4)
        Me.Controls.Add(Me.lbl_img_4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me._lbl_out_12)
        Me.Controls.Add(Me.lbl_result_12)
        Me.Controls.Add(Me._lbl_out_11)
        Me.Controls.Add(Me.lbl_result_11)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.lbl_result_10)
        Me.Controls.Add(Me.lbl_result_9)
        Me.Controls.Add(Me._lbl_out_10)
        Me.Controls.Add(Me._lbl_out_9)
        Me.Controls.Add(Me.lbl_img_3)
        Me.Controls.Add(Me.lbl_img_2)
        Me.Controls.Add(Me.lbl_img_1)
        Me.Controls.Add(Me.lbl_img_0)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_error)
        Me.Controls.Add(Me.lbl_result_8)
        Me.Controls.Add(Me.lbl_result_7)
        Me.Controls.Add(Me.lbl_result_6)
        Me.Controls.Add(Me.lbl_result_5)
        Me.Controls.Add(Me.lbl_result_4)
        Me.Controls.Add(Me.lbl_result_3)
        Me.Controls.Add(Me.lbl_result_2)
        Me.Controls.Add(Me.lbl_result_1)
        Me.Controls.Add(Me.lbl_result_0)
        Me.Controls.Add(Me._lbl_out_8)
        Me.Controls.Add(Me._lbl_out_7)
        Me.Controls.Add(Me._lbl_out_6)
        Me.Controls.Add(Me._lbl_out_5)
        Me.Controls.Add(Me._lbl_out_4)
        Me.Controls.Add(Me._lbl_out_3)
        Me.Controls.Add(Me._lbl_out_2)
        Me.Controls.Add(Me._lbl_out_1)
        Me.Controls.Add(Me._lbl_out_0)
        Me.Controls.Add(Me.lbl_input_7)
        Me.Controls.Add(Me.lbl_input_6)
        Me.Controls.Add(Me.lbl_input_5)
        Me.Controls.Add(Me.lbl_input_4)
        Me.Controls.Add(Me.lbl_input_3)
        Me.Controls.Add(Me.lbl_input_2)
        Me.Controls.Add(Me.lbl_input_1)
        Me.Controls.Add(Me.lbl_input_0)
        Me.Controls.Add(Me.img_sec_3)
        Me.Controls.Add(Me.img_sec_2)
        Me.Controls.Add(Me.img_sec_1)
        Me.Controls.Add(Me.img_sec_0)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(37, 74)
        Me.Name = "frm_sect_props"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Section properties"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.pic_draw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_sec_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_sec_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_sec_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_sec_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_sec_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
