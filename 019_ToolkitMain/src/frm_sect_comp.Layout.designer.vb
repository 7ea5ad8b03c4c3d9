Partial Class frm_sect_comp
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_sect_comp))
        Me.cmd_new_sect = New System.Windows.Forms.Button()
        Me.grdElements = New System.Windows.Forms.DataGridView()
        Me.lbl_out_14 = New System.Windows.Forms.Label()
        Me.cmdViewSection = New System.Windows.Forms.Button()
        Me.chkElementNumbers = New System.Windows.Forms.CheckBox()
        Me.chkDrawPrincipalAxes = New System.Windows.Forms.CheckBox()
        Me.fraResults = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_out_23 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_out_22 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_out_21 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_out_20 = New System.Windows.Forms.Label()
        Me._lbl_r_0 = New System.Windows.Forms.Label()
        Me._lbl_r_1 = New System.Windows.Forms.Label()
        Me._lbl_r_2 = New System.Windows.Forms.Label()
        Me._lbl_r_3 = New System.Windows.Forms.Label()
        Me._lbl_r_4 = New System.Windows.Forms.Label()
        Me._lbl_r_5 = New System.Windows.Forms.Label()
        Me._lbl_r_6 = New System.Windows.Forms.Label()
        Me._lbl_r_7 = New System.Windows.Forms.Label()
        Me._lbl_r_8 = New System.Windows.Forms.Label()
        Me._lbl_r_9 = New System.Windows.Forms.Label()
        Me._lbl_r_10 = New System.Windows.Forms.Label()
        Me._lbl_r_15 = New System.Windows.Forms.Label()
        Me._lbl_r_16 = New System.Windows.Forms.Label()
        Me._lbl_r_17 = New System.Windows.Forms.Label()
        Me.lbl_out_0 = New System.Windows.Forms.Label()
        Me.lbl_out_1 = New System.Windows.Forms.Label()
        Me.lbl_out_2 = New System.Windows.Forms.Label()
        Me.lbl_out_3 = New System.Windows.Forms.Label()
        Me.lbl_out_4 = New System.Windows.Forms.Label()
        Me.lbl_out_5 = New System.Windows.Forms.Label()
        Me.lbl_out_6 = New System.Windows.Forms.Label()
        Me.lbl_out_7 = New System.Windows.Forms.Label()
        Me.lbl_out_8 = New System.Windows.Forms.Label()
        Me.lbl_out_9 = New System.Windows.Forms.Label()
        Me.lbl_out_10 = New System.Windows.Forms.Label()
        Me.lbl_out_15 = New System.Windows.Forms.Label()
        Me.lbl_out_16 = New System.Windows.Forms.Label()
        Me.lbl_out_17 = New System.Windows.Forms.Label()
        Me._lbl_r_18 = New System.Windows.Forms.Label()
        Me.lbl_out_18 = New System.Windows.Forms.Label()
        Me.lbl_out_19 = New System.Windows.Forms.Label()
        Me._lbl_r_19 = New System.Windows.Forms.Label()
        Me.lbl_out_11 = New System.Windows.Forms.Label()
        Me._lbl_r_11 = New System.Windows.Forms.Label()
        Me.fraStandardSections = New System.Windows.Forms.GroupBox()
        Me.chkAddSection = New System.Windows.Forms.CheckBox()
        Me.cboUnits = New System.Windows.Forms.ComboBox()
        Me.Combo_sect = New System.Windows.Forms.ComboBox()
        Me.lst_sections = New System.Windows.Forms.ListBox()
        Me.lbl_sects = New System.Windows.Forms.Label()
        Me.lbl_out_13 = New System.Windows.Forms.Label()
        Me.cmd_std_sect = New System.Windows.Forms.Button()
        Me.imgMohr = New System.Windows.Forms.PictureBox()
        Me.cmdDeleteElement = New System.Windows.Forms.Button()
        Me.cmd_DataRestore = New System.Windows.Forms.Button()
        Me.cmd_DataSave = New System.Windows.Forms.Button()
        Me.pic_sect = New System.Windows.Forms.PictureBox()
        Me.cmd_done = New System.Windows.Forms.Button()
        Me.tabElement = New System.Windows.Forms.TabControl()
        Me._tabElement_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Frame1 = New System.Windows.Forms.Panel()
        Me.frame_rect = New System.Windows.Forms.GroupBox()
        Me.cmd_elem_0 = New System.Windows.Forms.Button()
        Me.cmdClear_0 = New System.Windows.Forms.Button()
        Me.txt_rect_4 = New System.Windows.Forms.TextBox()
        Me.txt_rect_3 = New System.Windows.Forms.TextBox()
        Me.txt_rect_2 = New System.Windows.Forms.TextBox()
        Me.txt_rect_1 = New System.Windows.Forms.TextBox()
        Me.txt_rect_0 = New System.Windows.Forms.TextBox()
        Me._lbl_rect_4 = New System.Windows.Forms.Label()
        Me._lbl_rect_3 = New System.Windows.Forms.Label()
        Me._lbl_rect_2 = New System.Windows.Forms.Label()
        Me._lbl_rect_1 = New System.Windows.Forms.Label()
        Me._lbl_rect_0 = New System.Windows.Forms.Label()
        Me._img_elem_0 = New System.Windows.Forms.PictureBox()
        Me._tabElement_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Frame2 = New System.Windows.Forms.Panel()
        Me.frame_circ = New System.Windows.Forms.GroupBox()
        Me.cmd_elem_1 = New System.Windows.Forms.Button()
        Me.cmdClear_1 = New System.Windows.Forms.Button()
        Me.txt_circ_0 = New System.Windows.Forms.TextBox()
        Me.txt_circ_1 = New System.Windows.Forms.TextBox()
        Me.txt_circ_2 = New System.Windows.Forms.TextBox()
        Me.txt_circ_3 = New System.Windows.Forms.TextBox()
        Me._lbl_circ_0 = New System.Windows.Forms.Label()
        Me._Label2_0 = New System.Windows.Forms.Label()
        Me._Label3_0 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me._img_elem_1 = New System.Windows.Forms.PictureBox()
        Me._tabElement_TabPage2 = New System.Windows.Forms.TabPage()
        Me.Frame3 = New System.Windows.Forms.Panel()
        Me.frame_arc = New System.Windows.Forms.GroupBox()
        Me.cmdClear_2 = New System.Windows.Forms.Button()
        Me.fraCofG = New System.Windows.Forms.GroupBox()
        Me.cmdArc_CofG_1 = New System.Windows.Forms.Button()
        Me.lbl_arc_9 = New System.Windows.Forms.Label()
        Me.lbl_arc_8 = New System.Windows.Forms.Label()
        Me.lbl_arc_7 = New System.Windows.Forms.Label()
        Me.cmd_elem_2 = New System.Windows.Forms.Button()
        Me.txt_arc_0 = New System.Windows.Forms.TextBox()
        Me.txt_arc_1 = New System.Windows.Forms.TextBox()
        Me.txt_arc_2 = New System.Windows.Forms.TextBox()
        Me.txt_arc_3 = New System.Windows.Forms.TextBox()
        Me.txt_arc_4 = New System.Windows.Forms.TextBox()
        Me.txt_arc_5 = New System.Windows.Forms.TextBox()
        Me.cmdArc_CofG_0 = New System.Windows.Forms.Button()
        Me._lbl_arc_0 = New System.Windows.Forms.Label()
        Me._lbl_arc_1 = New System.Windows.Forms.Label()
        Me._lbl_arc_2 = New System.Windows.Forms.Label()
        Me._lbl_arc_3 = New System.Windows.Forms.Label()
        Me._lbl_arc_4 = New System.Windows.Forms.Label()
        Me._lbl_arc_5 = New System.Windows.Forms.Label()
        Me._lbl_arc_6 = New System.Windows.Forms.Label()
        Me._img_elem_2 = New System.Windows.Forms.PictureBox()
        Me._tabElement_ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.lbl_out_12 = New System.Windows.Forms.Label()
        Me.lblMohr = New System.Windows.Forms.Label()
        Me.img_axes_2 = New System.Windows.Forms.PictureBox()
        Me.img_axes_1 = New System.Windows.Forms.PictureBox()
        Me.img_axes_0 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbl_error = New System.Windows.Forms.Label()
        Me.lbl_notes = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuFile_3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecentElementFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewSection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkDrawPlasticAxes = New System.Windows.Forms.CheckBox()
        Me.chkDrawOrigin = New System.Windows.Forms.CheckBox()
        Me.chkDrawGeometricAxes = New System.Windows.Forms.CheckBox()
        Me.chkFillShapes = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopySelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RTBresults = New System.Windows.Forms.RichTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.grdElements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraResults.SuspendLayout()
        Me.fraStandardSections.SuspendLayout()
        CType(Me.imgMohr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_sect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabElement.SuspendLayout()
        Me._tabElement_TabPage0.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.frame_rect.SuspendLayout()
        CType(Me._img_elem_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabElement_TabPage1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.frame_circ.SuspendLayout()
        CType(Me._img_elem_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabElement_TabPage2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.frame_arc.SuspendLayout()
        Me.fraCofG.SuspendLayout()
        CType(Me._img_elem_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_axes_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_axes_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_axes_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmd_new_sect
        '
        Me.cmd_new_sect.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_new_sect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_new_sect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_new_sect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_new_sect.Location = New System.Drawing.Point(196, 445)
        Me.cmd_new_sect.Name = "cmd_new_sect"
        Me.cmd_new_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_new_sect.Size = New System.Drawing.Size(89, 25)
        Me.cmd_new_sect.TabIndex = 124
        Me.cmd_new_sect.Text = "New section"
        Me.cmd_new_sect.UseVisualStyleBackColor = True
        '
        'grdElements
        '
        Me.grdElements.AllowUserToAddRows = False
        Me.grdElements.AllowUserToDeleteRows = False
        Me.grdElements.ColumnHeadersHeight = 24
        Me.grdElements.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.grdElements.Location = New System.Drawing.Point(197, 176)
        Me.grdElements.Name = "grdElements"
        Me.grdElements.Size = New System.Drawing.Size(358, 135)
        Me.grdElements.TabIndex = 141
        '
        'lbl_out_14
        '
        Me.lbl_out_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_out_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_14.Location = New System.Drawing.Point(857, 474)
        Me.lbl_out_14.Name = "lbl_out_14"
        Me.lbl_out_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_14.Size = New System.Drawing.Size(100, 13)
        Me.lbl_out_14.TabIndex = 132
        Me.lbl_out_14.Text = " "
        Me.lbl_out_14.Visible = False
        '
        'cmdViewSection
        '
        Me.cmdViewSection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdViewSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdViewSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdViewSection.Location = New System.Drawing.Point(451, 445)
        Me.cmdViewSection.Name = "cmdViewSection"
        Me.cmdViewSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdViewSection.Size = New System.Drawing.Size(97, 23)
        Me.cmdViewSection.TabIndex = 136
        Me.cmdViewSection.Text = "View section"
        Me.cmdViewSection.UseVisualStyleBackColor = True
        '
        'chkElementNumbers
        '
        Me.chkElementNumbers.BackColor = System.Drawing.SystemColors.Control
        Me.chkElementNumbers.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElementNumbers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElementNumbers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElementNumbers.Location = New System.Drawing.Point(454, 333)
        Me.chkElementNumbers.Name = "chkElementNumbers"
        Me.chkElementNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElementNumbers.Size = New System.Drawing.Size(94, 18)
        Me.chkElementNumbers.TabIndex = 135
        Me.chkElementNumbers.Text = "Elem. numbs."
        Me.chkElementNumbers.UseVisualStyleBackColor = False
        '
        'chkDrawPrincipalAxes
        '
        Me.chkDrawPrincipalAxes.BackColor = System.Drawing.SystemColors.Control
        Me.chkDrawPrincipalAxes.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDrawPrincipalAxes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDrawPrincipalAxes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDrawPrincipalAxes.Location = New System.Drawing.Point(454, 387)
        Me.chkDrawPrincipalAxes.Name = "chkDrawPrincipalAxes"
        Me.chkDrawPrincipalAxes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDrawPrincipalAxes.Size = New System.Drawing.Size(73, 17)
        Me.chkDrawPrincipalAxes.TabIndex = 134
        Me.chkDrawPrincipalAxes.Text = "u-v axes"
        Me.chkDrawPrincipalAxes.UseVisualStyleBackColor = False
        '
        'fraResults
        '
        Me.fraResults.AutoSize = True
        Me.fraResults.BackColor = System.Drawing.SystemColors.Control
        Me.fraResults.Controls.Add(Me.Label6)
        Me.fraResults.Controls.Add(Me.Label8)
        Me.fraResults.Controls.Add(Me.lbl_out_23)
        Me.fraResults.Controls.Add(Me.Label5)
        Me.fraResults.Controls.Add(Me.lbl_out_22)
        Me.fraResults.Controls.Add(Me.Label3)
        Me.fraResults.Controls.Add(Me.lbl_out_21)
        Me.fraResults.Controls.Add(Me.Label2)
        Me.fraResults.Controls.Add(Me.lbl_out_20)
        Me.fraResults.Controls.Add(Me._lbl_r_0)
        Me.fraResults.Controls.Add(Me._lbl_r_1)
        Me.fraResults.Controls.Add(Me._lbl_r_2)
        Me.fraResults.Controls.Add(Me._lbl_r_3)
        Me.fraResults.Controls.Add(Me._lbl_r_4)
        Me.fraResults.Controls.Add(Me._lbl_r_5)
        Me.fraResults.Controls.Add(Me._lbl_r_6)
        Me.fraResults.Controls.Add(Me._lbl_r_7)
        Me.fraResults.Controls.Add(Me._lbl_r_8)
        Me.fraResults.Controls.Add(Me._lbl_r_9)
        Me.fraResults.Controls.Add(Me._lbl_r_10)
        Me.fraResults.Controls.Add(Me._lbl_r_15)
        Me.fraResults.Controls.Add(Me._lbl_r_16)
        Me.fraResults.Controls.Add(Me._lbl_r_17)
        Me.fraResults.Controls.Add(Me.lbl_out_0)
        Me.fraResults.Controls.Add(Me.lbl_out_1)
        Me.fraResults.Controls.Add(Me.lbl_out_2)
        Me.fraResults.Controls.Add(Me.lbl_out_3)
        Me.fraResults.Controls.Add(Me.lbl_out_4)
        Me.fraResults.Controls.Add(Me.lbl_out_5)
        Me.fraResults.Controls.Add(Me.lbl_out_6)
        Me.fraResults.Controls.Add(Me.lbl_out_7)
        Me.fraResults.Controls.Add(Me.lbl_out_8)
        Me.fraResults.Controls.Add(Me.lbl_out_9)
        Me.fraResults.Controls.Add(Me.lbl_out_10)
        Me.fraResults.Controls.Add(Me.lbl_out_15)
        Me.fraResults.Controls.Add(Me.lbl_out_16)
        Me.fraResults.Controls.Add(Me.lbl_out_17)
        Me.fraResults.Controls.Add(Me._lbl_r_18)
        Me.fraResults.Controls.Add(Me.lbl_out_18)
        Me.fraResults.Controls.Add(Me.lbl_out_19)
        Me.fraResults.Controls.Add(Me._lbl_r_19)
        Me.fraResults.Controls.Add(Me.lbl_out_11)
        Me.fraResults.Controls.Add(Me._lbl_r_11)
        Me.fraResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraResults.Location = New System.Drawing.Point(561, 36)
        Me.fraResults.Name = "fraResults"
        Me.fraResults.Padding = New System.Windows.Forms.Padding(0)
        Me.fraResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraResults.Size = New System.Drawing.Size(196, 435)
        Me.fraResults.TabIndex = 133
        Me.fraResults.TabStop = False
        Me.fraResults.Text = "Results "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(4, 400)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 116
        Me.Label6.Text = " to u, v axes"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(5, 369)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(71, 13)
        Me.Label8.TabIndex = 115
        Me.Label8.Text = "yp to centroid"
        '
        'lbl_out_23
        '
        Me.lbl_out_23.AutoSize = True
        Me.lbl_out_23.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_23.Location = New System.Drawing.Point(84, 369)
        Me.lbl_out_23.Name = "lbl_out_23"
        Me.lbl_out_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_23.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_23.TabIndex = 114
        Me.lbl_out_23.Text = " "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(6, 352)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "xp to centroid"
        '
        'lbl_out_22
        '
        Me.lbl_out_22.AutoSize = True
        Me.lbl_out_22.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_22.Location = New System.Drawing.Point(84, 352)
        Me.lbl_out_22.Name = "lbl_out_22"
        Me.lbl_out_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_22.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_22.TabIndex = 112
        Me.lbl_out_22.Text = " "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(6, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 111
        Me.Label3.Text = "Plastic mod Py"
        '
        'lbl_out_21
        '
        Me.lbl_out_21.AutoSize = True
        Me.lbl_out_21.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_21.Location = New System.Drawing.Point(84, 188)
        Me.lbl_out_21.Name = "lbl_out_21"
        Me.lbl_out_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_21.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_21.TabIndex = 110
        Me.lbl_out_21.Text = " "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(6, 170)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "Plastic mod Px"
        '
        'lbl_out_20
        '
        Me.lbl_out_20.AutoSize = True
        Me.lbl_out_20.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_20.Location = New System.Drawing.Point(84, 170)
        Me.lbl_out_20.Name = "lbl_out_20"
        Me.lbl_out_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_20.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_20.TabIndex = 108
        Me.lbl_out_20.Text = " "
        '
        '_lbl_r_0
        '
        Me._lbl_r_0.AutoSize = True
        Me._lbl_r_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_0.Location = New System.Drawing.Point(6, 23)
        Me._lbl_r_0.Name = "_lbl_r_0"
        Me._lbl_r_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_0.Size = New System.Drawing.Size(29, 13)
        Me._lbl_r_0.TabIndex = 107
        Me._lbl_r_0.Text = "Area"
        '
        '_lbl_r_1
        '
        Me._lbl_r_1.AutoSize = True
        Me._lbl_r_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_1.Location = New System.Drawing.Point(6, 41)
        Me._lbl_r_1.Name = "_lbl_r_1"
        Me._lbl_r_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_1.Size = New System.Drawing.Size(23, 13)
        Me._lbl_r_1.TabIndex = 106
        Me._lbl_r_1.Text = "I xx"
        '
        '_lbl_r_2
        '
        Me._lbl_r_2.AutoSize = True
        Me._lbl_r_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_2.Location = New System.Drawing.Point(6, 59)
        Me._lbl_r_2.Name = "_lbl_r_2"
        Me._lbl_r_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_2.Size = New System.Drawing.Size(23, 13)
        Me._lbl_r_2.TabIndex = 105
        Me._lbl_r_2.Text = "I yy"
        '
        '_lbl_r_3
        '
        Me._lbl_r_3.AutoSize = True
        Me._lbl_r_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_3.Location = New System.Drawing.Point(6, 98)
        Me._lbl_r_3.Name = "_lbl_r_3"
        Me._lbl_r_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_3.Size = New System.Drawing.Size(51, 13)
        Me._lbl_r_3.TabIndex = 104
        Me._lbl_r_3.Text = "Z xx (top)"
        '
        '_lbl_r_4
        '
        Me._lbl_r_4.AutoSize = True
        Me._lbl_r_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_4.Location = New System.Drawing.Point(6, 116)
        Me._lbl_r_4.Name = "_lbl_r_4"
        Me._lbl_r_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_4.Size = New System.Drawing.Size(68, 13)
        Me._lbl_r_4.TabIndex = 103
        Me._lbl_r_4.Text = "Z xx (bottom)"
        '
        '_lbl_r_5
        '
        Me._lbl_r_5.AutoSize = True
        Me._lbl_r_5.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_5.Location = New System.Drawing.Point(6, 134)
        Me._lbl_r_5.Name = "_lbl_r_5"
        Me._lbl_r_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_5.Size = New System.Drawing.Size(50, 13)
        Me._lbl_r_5.TabIndex = 102
        Me._lbl_r_5.Text = "Z yy (left)"
        '
        '_lbl_r_6
        '
        Me._lbl_r_6.AutoSize = True
        Me._lbl_r_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_6.Location = New System.Drawing.Point(6, 152)
        Me._lbl_r_6.Name = "_lbl_r_6"
        Me._lbl_r_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_6.Size = New System.Drawing.Size(56, 13)
        Me._lbl_r_6.TabIndex = 101
        Me._lbl_r_6.Text = "Z yy (right)"
        '
        '_lbl_r_7
        '
        Me._lbl_r_7.AutoSize = True
        Me._lbl_r_7.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_7.Location = New System.Drawing.Point(6, 207)
        Me._lbl_r_7.Name = "_lbl_r_7"
        Me._lbl_r_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_7.Size = New System.Drawing.Size(23, 13)
        Me._lbl_r_7.TabIndex = 100
        Me._lbl_r_7.Text = "r xx"
        '
        '_lbl_r_8
        '
        Me._lbl_r_8.AutoSize = True
        Me._lbl_r_8.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_8.Location = New System.Drawing.Point(6, 225)
        Me._lbl_r_8.Name = "_lbl_r_8"
        Me._lbl_r_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_8.Size = New System.Drawing.Size(23, 13)
        Me._lbl_r_8.TabIndex = 99
        Me._lbl_r_8.Text = "r yy"
        '
        '_lbl_r_9
        '
        Me._lbl_r_9.AutoSize = True
        Me._lbl_r_9.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_9.Location = New System.Drawing.Point(6, 246)
        Me._lbl_r_9.Name = "_lbl_r_9"
        Me._lbl_r_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_9.Size = New System.Drawing.Size(22, 13)
        Me._lbl_r_9.TabIndex = 98
        Me._lbl_r_9.Text = "I u "
        '
        '_lbl_r_10
        '
        Me._lbl_r_10.AutoSize = True
        Me._lbl_r_10.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_10.Location = New System.Drawing.Point(6, 264)
        Me._lbl_r_10.Name = "_lbl_r_10"
        Me._lbl_r_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_10.Size = New System.Drawing.Size(22, 13)
        Me._lbl_r_10.TabIndex = 97
        Me._lbl_r_10.Text = "I v "
        '
        '_lbl_r_15
        '
        Me._lbl_r_15.AutoSize = True
        Me._lbl_r_15.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_15.Location = New System.Drawing.Point(6, 282)
        Me._lbl_r_15.Name = "_lbl_r_15"
        Me._lbl_r_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_15.Size = New System.Drawing.Size(19, 13)
        Me._lbl_r_15.TabIndex = 96
        Me._lbl_r_15.Text = "r u"
        '
        '_lbl_r_16
        '
        Me._lbl_r_16.AutoSize = True
        Me._lbl_r_16.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_16.Location = New System.Drawing.Point(6, 300)
        Me._lbl_r_16.Name = "_lbl_r_16"
        Me._lbl_r_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_16.Size = New System.Drawing.Size(19, 13)
        Me._lbl_r_16.TabIndex = 95
        Me._lbl_r_16.Text = "r v"
        '
        '_lbl_r_17
        '
        Me._lbl_r_17.AutoSize = True
        Me._lbl_r_17.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_17.Location = New System.Drawing.Point(6, 318)
        Me._lbl_r_17.Name = "_lbl_r_17"
        Me._lbl_r_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_17.Size = New System.Drawing.Size(71, 13)
        Me._lbl_r_17.TabIndex = 94
        Me._lbl_r_17.Text = "xo to centroid"
        '
        'lbl_out_0
        '
        Me.lbl_out_0.AutoSize = True
        Me.lbl_out_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_0.Location = New System.Drawing.Point(84, 23)
        Me.lbl_out_0.Name = "lbl_out_0"
        Me.lbl_out_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_0.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_0.TabIndex = 93
        Me.lbl_out_0.Text = " "
        '
        'lbl_out_1
        '
        Me.lbl_out_1.AutoSize = True
        Me.lbl_out_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_1.Location = New System.Drawing.Point(84, 41)
        Me.lbl_out_1.Name = "lbl_out_1"
        Me.lbl_out_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_1.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_1.TabIndex = 92
        Me.lbl_out_1.Text = " "
        '
        'lbl_out_2
        '
        Me.lbl_out_2.AutoSize = True
        Me.lbl_out_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_2.Location = New System.Drawing.Point(84, 59)
        Me.lbl_out_2.Name = "lbl_out_2"
        Me.lbl_out_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_2.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_2.TabIndex = 91
        Me.lbl_out_2.Text = " "
        '
        'lbl_out_3
        '
        Me.lbl_out_3.AutoSize = True
        Me.lbl_out_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_3.Location = New System.Drawing.Point(84, 98)
        Me.lbl_out_3.Name = "lbl_out_3"
        Me.lbl_out_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_3.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_3.TabIndex = 90
        Me.lbl_out_3.Text = " "
        '
        'lbl_out_4
        '
        Me.lbl_out_4.AutoSize = True
        Me.lbl_out_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_4.Location = New System.Drawing.Point(84, 116)
        Me.lbl_out_4.Name = "lbl_out_4"
        Me.lbl_out_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_4.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_4.TabIndex = 89
        Me.lbl_out_4.Text = " "
        '
        'lbl_out_5
        '
        Me.lbl_out_5.AutoSize = True
        Me.lbl_out_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_5.Location = New System.Drawing.Point(84, 134)
        Me.lbl_out_5.Name = "lbl_out_5"
        Me.lbl_out_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_5.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_5.TabIndex = 88
        Me.lbl_out_5.Text = " "
        '
        'lbl_out_6
        '
        Me.lbl_out_6.AutoSize = True
        Me.lbl_out_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_6.Location = New System.Drawing.Point(84, 152)
        Me.lbl_out_6.Name = "lbl_out_6"
        Me.lbl_out_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_6.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_6.TabIndex = 87
        Me.lbl_out_6.Text = " "
        '
        'lbl_out_7
        '
        Me.lbl_out_7.AutoSize = True
        Me.lbl_out_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_7.Location = New System.Drawing.Point(84, 207)
        Me.lbl_out_7.Name = "lbl_out_7"
        Me.lbl_out_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_7.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_7.TabIndex = 86
        Me.lbl_out_7.Text = " "
        '
        'lbl_out_8
        '
        Me.lbl_out_8.AutoSize = True
        Me.lbl_out_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_8.Location = New System.Drawing.Point(84, 225)
        Me.lbl_out_8.Name = "lbl_out_8"
        Me.lbl_out_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_8.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_8.TabIndex = 85
        Me.lbl_out_8.Text = " "
        '
        'lbl_out_9
        '
        Me.lbl_out_9.AutoSize = True
        Me.lbl_out_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_9.Location = New System.Drawing.Point(84, 246)
        Me.lbl_out_9.Name = "lbl_out_9"
        Me.lbl_out_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_9.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_9.TabIndex = 84
        Me.lbl_out_9.Text = " "
        '
        'lbl_out_10
        '
        Me.lbl_out_10.AutoSize = True
        Me.lbl_out_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_10.Location = New System.Drawing.Point(84, 264)
        Me.lbl_out_10.Name = "lbl_out_10"
        Me.lbl_out_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_10.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_10.TabIndex = 83
        Me.lbl_out_10.Text = " "
        '
        'lbl_out_15
        '
        Me.lbl_out_15.AutoSize = True
        Me.lbl_out_15.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_15.Location = New System.Drawing.Point(84, 282)
        Me.lbl_out_15.Name = "lbl_out_15"
        Me.lbl_out_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_15.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_15.TabIndex = 82
        Me.lbl_out_15.Text = " "
        '
        'lbl_out_16
        '
        Me.lbl_out_16.AutoSize = True
        Me.lbl_out_16.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_16.Location = New System.Drawing.Point(84, 300)
        Me.lbl_out_16.Name = "lbl_out_16"
        Me.lbl_out_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_16.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_16.TabIndex = 81
        Me.lbl_out_16.Text = " "
        '
        'lbl_out_17
        '
        Me.lbl_out_17.AutoSize = True
        Me.lbl_out_17.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_17.Location = New System.Drawing.Point(84, 318)
        Me.lbl_out_17.Name = "lbl_out_17"
        Me.lbl_out_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_17.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_17.TabIndex = 80
        Me.lbl_out_17.Text = " "
        '
        '_lbl_r_18
        '
        Me._lbl_r_18.AutoSize = True
        Me._lbl_r_18.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_18.Location = New System.Drawing.Point(6, 335)
        Me._lbl_r_18.Name = "_lbl_r_18"
        Me._lbl_r_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_18.Size = New System.Drawing.Size(71, 13)
        Me._lbl_r_18.TabIndex = 79
        Me._lbl_r_18.Text = "yo to centroid"
        '
        'lbl_out_18
        '
        Me.lbl_out_18.AutoSize = True
        Me.lbl_out_18.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_18.Location = New System.Drawing.Point(84, 335)
        Me.lbl_out_18.Name = "lbl_out_18"
        Me.lbl_out_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_18.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_18.TabIndex = 78
        Me.lbl_out_18.Text = " "
        '
        'lbl_out_19
        '
        Me.lbl_out_19.AutoSize = True
        Me.lbl_out_19.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_19.Location = New System.Drawing.Point(84, 399)
        Me.lbl_out_19.Name = "lbl_out_19"
        Me.lbl_out_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_19.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_19.TabIndex = 77
        Me.lbl_out_19.Text = " "
        '
        '_lbl_r_19
        '
        Me._lbl_r_19.AutoSize = True
        Me._lbl_r_19.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_19.Location = New System.Drawing.Point(5, 385)
        Me._lbl_r_19.Name = "_lbl_r_19"
        Me._lbl_r_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_19.Size = New System.Drawing.Size(86, 13)
        Me._lbl_r_19.TabIndex = 76
        Me._lbl_r_19.Text = "theta from xx, yy "
        '
        'lbl_out_11
        '
        Me.lbl_out_11.AutoSize = True
        Me.lbl_out_11.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_out_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_out_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_11.Location = New System.Drawing.Point(84, 77)
        Me.lbl_out_11.Name = "lbl_out_11"
        Me.lbl_out_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_11.Size = New System.Drawing.Size(10, 13)
        Me.lbl_out_11.TabIndex = 75
        Me.lbl_out_11.Text = " "
        '
        '_lbl_r_11
        '
        Me._lbl_r_11.AutoSize = True
        Me._lbl_r_11.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_r_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_r_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_r_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_r_11.Location = New System.Drawing.Point(6, 77)
        Me._lbl_r_11.Name = "_lbl_r_11"
        Me._lbl_r_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_r_11.Size = New System.Drawing.Size(23, 13)
        Me._lbl_r_11.TabIndex = 74
        Me._lbl_r_11.Text = "I xy"
        '
        'fraStandardSections
        '
        Me.fraStandardSections.BackColor = System.Drawing.SystemColors.Control
        Me.fraStandardSections.Controls.Add(Me.chkAddSection)
        Me.fraStandardSections.Controls.Add(Me.cboUnits)
        Me.fraStandardSections.Controls.Add(Me.Combo_sect)
        Me.fraStandardSections.Controls.Add(Me.lst_sections)
        Me.fraStandardSections.Controls.Add(Me.lbl_sects)
        Me.fraStandardSections.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraStandardSections.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraStandardSections.Location = New System.Drawing.Point(756, 36)
        Me.fraStandardSections.Name = "fraStandardSections"
        Me.fraStandardSections.Padding = New System.Windows.Forms.Padding(0)
        Me.fraStandardSections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraStandardSections.Size = New System.Drawing.Size(172, 435)
        Me.fraStandardSections.TabIndex = 130
        Me.fraStandardSections.TabStop = False
        Me.fraStandardSections.Text = "Standard sections"
        '
        'chkAddSection
        '
        Me.chkAddSection.BackColor = System.Drawing.SystemColors.Control
        Me.chkAddSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAddSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddSection.Location = New System.Drawing.Point(12, 219)
        Me.chkAddSection.Name = "chkAddSection"
        Me.chkAddSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAddSection.Size = New System.Drawing.Size(124, 34)
        Me.chkAddSection.TabIndex = 72
        Me.chkAddSection.Text = "Add section to current elements"
        Me.chkAddSection.UseVisualStyleBackColor = False
        '
        'cboUnits
        '
        Me.cboUnits.BackColor = System.Drawing.SystemColors.Window
        Me.cboUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboUnits.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboUnits.Location = New System.Drawing.Point(9, 193)
        Me.cboUnits.Name = "cboUnits"
        Me.cboUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboUnits.Size = New System.Drawing.Size(154, 22)
        Me.cboUnits.TabIndex = 68
        Me.cboUnits.Text = "Select section units"
        '
        'Combo_sect
        '
        Me.Combo_sect.BackColor = System.Drawing.SystemColors.Control
        Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_sect.Location = New System.Drawing.Point(12, 258)
        Me.Combo_sect.Name = "Combo_sect"
        Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_sect.Size = New System.Drawing.Size(142, 21)
        Me.Combo_sect.TabIndex = 66
        Me.Combo_sect.Text = "Select section file"
        '
        'lst_sections
        '
        Me.lst_sections.BackColor = System.Drawing.SystemColors.Window
        Me.lst_sections.Cursor = System.Windows.Forms.Cursors.Default
        Me.lst_sections.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lst_sections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lst_sections.Location = New System.Drawing.Point(12, 279)
        Me.lst_sections.Name = "lst_sections"
        Me.lst_sections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lst_sections.Size = New System.Drawing.Size(142, 147)
        Me.lst_sections.TabIndex = 65
        '
        'lbl_sects
        '
        Me.lbl_sects.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sects.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sects.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sects.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sects.Location = New System.Drawing.Point(6, 18)
        Me.lbl_sects.Name = "lbl_sects"
        Me.lbl_sects.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sects.Size = New System.Drawing.Size(157, 168)
        Me.lbl_sects.TabIndex = 67
        Me.lbl_sects.Text = "NOTE. Units are mm"
        '
        'lbl_out_13
        '
        Me.lbl_out_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_out_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_13.Location = New System.Drawing.Point(751, 474)
        Me.lbl_out_13.Name = "lbl_out_13"
        Me.lbl_out_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_13.Size = New System.Drawing.Size(100, 13)
        Me.lbl_out_13.TabIndex = 70
        Me.lbl_out_13.Text = " "
        Me.lbl_out_13.Visible = False
        '
        'cmd_std_sect
        '
        Me.cmd_std_sect.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_std_sect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_std_sect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_std_sect.Location = New System.Drawing.Point(797, 479)
        Me.cmd_std_sect.Name = "cmd_std_sect"
        Me.cmd_std_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_std_sect.Size = New System.Drawing.Size(122, 14)
        Me.cmd_std_sect.TabIndex = 28
        Me.cmd_std_sect.Text = "Standard section"
        Me.cmd_std_sect.UseVisualStyleBackColor = False
        Me.cmd_std_sect.Visible = False
        '
        'imgMohr
        '
        Me.imgMohr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgMohr.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMohr.Image = CType(resources.GetObject("imgMohr.Image"), System.Drawing.Image)
        Me.imgMohr.Location = New System.Drawing.Point(945, 128)
        Me.imgMohr.Name = "imgMohr"
        Me.imgMohr.Size = New System.Drawing.Size(152, 104)
        Me.imgMohr.TabIndex = 111
        Me.imgMohr.TabStop = False
        Me.imgMohr.Visible = False
        '
        'cmdDeleteElement
        '
        Me.cmdDeleteElement.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteElement.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteElement.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteElement.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteElement.Location = New System.Drawing.Point(197, 386)
        Me.cmdDeleteElement.Name = "cmdDeleteElement"
        Me.cmdDeleteElement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteElement.Size = New System.Drawing.Size(89, 23)
        Me.cmdDeleteElement.TabIndex = 129
        Me.cmdDeleteElement.Text = "Delete element"
        Me.cmdDeleteElement.UseVisualStyleBackColor = True
        '
        'cmd_DataRestore
        '
        Me.cmd_DataRestore.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_DataRestore.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_DataRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_DataRestore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_DataRestore.Location = New System.Drawing.Point(197, 360)
        Me.cmd_DataRestore.Name = "cmd_DataRestore"
        Me.cmd_DataRestore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_DataRestore.Size = New System.Drawing.Size(89, 23)
        Me.cmd_DataRestore.TabIndex = 127
        Me.cmd_DataRestore.Text = "Restore"
        Me.cmd_DataRestore.UseVisualStyleBackColor = True
        '
        'cmd_DataSave
        '
        Me.cmd_DataSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_DataSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_DataSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_DataSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_DataSave.Location = New System.Drawing.Point(197, 335)
        Me.cmd_DataSave.Name = "cmd_DataSave"
        Me.cmd_DataSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_DataSave.Size = New System.Drawing.Size(89, 23)
        Me.cmd_DataSave.TabIndex = 126
        Me.cmd_DataSave.Text = "Save"
        Me.cmd_DataSave.UseVisualStyleBackColor = True
        '
        'pic_sect
        '
        Me.pic_sect.BackColor = System.Drawing.Color.White
        Me.pic_sect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic_sect.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic_sect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic_sect.Location = New System.Drawing.Point(291, 316)
        Me.pic_sect.Name = "pic_sect"
        Me.pic_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_sect.Size = New System.Drawing.Size(154, 154)
        Me.pic_sect.TabIndex = 119
        Me.pic_sect.TabStop = False
        '
        'cmd_done
        '
        Me.cmd_done.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_done.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_done.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_done.Location = New System.Drawing.Point(648, 434)
        Me.cmd_done.Name = "cmd_done"
        Me.cmd_done.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_done.Size = New System.Drawing.Size(52, 28)
        Me.cmd_done.TabIndex = 118
        Me.cmd_done.Text = "Return to main menu"
        Me.cmd_done.UseVisualStyleBackColor = False
        Me.cmd_done.Visible = False
        '
        'tabElement
        '
        Me.tabElement.Controls.Add(Me._tabElement_TabPage0)
        Me.tabElement.Controls.Add(Me._tabElement_TabPage1)
        Me.tabElement.Controls.Add(Me._tabElement_TabPage2)
        Me.tabElement.ImageList = Me._tabElement_ImageList
        Me.tabElement.ItemSize = New System.Drawing.Size(42, 33)
        Me.tabElement.Location = New System.Drawing.Point(12, 38)
        Me.tabElement.Name = "tabElement"
        Me.tabElement.SelectedIndex = 0
        Me.tabElement.Size = New System.Drawing.Size(176, 433)
        Me.tabElement.TabIndex = 120
        '
        '_tabElement_TabPage0
        '
        Me._tabElement_TabPage0.Controls.Add(Me.Frame1)
        Me._tabElement_TabPage0.ImageIndex = 0
        Me._tabElement_TabPage0.Location = New System.Drawing.Point(4, 37)
        Me._tabElement_TabPage0.Name = "_tabElement_TabPage0"
        Me._tabElement_TabPage0.Size = New System.Drawing.Size(168, 392)
        Me._tabElement_TabPage0.TabIndex = 0
        Me._tabElement_TabPage0.Text = " "
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.frame_rect)
        Me.Frame1.Controls.Add(Me._img_elem_0)
        Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(168, 392)
        Me.Frame1.TabIndex = 30
        '
        'frame_rect
        '
        Me.frame_rect.BackColor = System.Drawing.SystemColors.Control
        Me.frame_rect.Controls.Add(Me.cmd_elem_0)
        Me.frame_rect.Controls.Add(Me.cmdClear_0)
        Me.frame_rect.Controls.Add(Me.txt_rect_4)
        Me.frame_rect.Controls.Add(Me.txt_rect_3)
        Me.frame_rect.Controls.Add(Me.txt_rect_2)
        Me.frame_rect.Controls.Add(Me.txt_rect_1)
        Me.frame_rect.Controls.Add(Me.txt_rect_0)
        Me.frame_rect.Controls.Add(Me._lbl_rect_4)
        Me.frame_rect.Controls.Add(Me._lbl_rect_3)
        Me.frame_rect.Controls.Add(Me._lbl_rect_2)
        Me.frame_rect.Controls.Add(Me._lbl_rect_1)
        Me.frame_rect.Controls.Add(Me._lbl_rect_0)
        Me.frame_rect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frame_rect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_rect.Location = New System.Drawing.Point(10, 110)
        Me.frame_rect.Name = "frame_rect"
        Me.frame_rect.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_rect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_rect.Size = New System.Drawing.Size(150, 180)
        Me.frame_rect.TabIndex = 31
        Me.frame_rect.TabStop = False
        Me.frame_rect.Text = "Rectangular element"
        '
        'cmd_elem_0
        '
        Me.cmd_elem_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_elem_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_elem_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_elem_0.Location = New System.Drawing.Point(30, 150)
        Me.cmd_elem_0.Name = "cmd_elem_0"
        Me.cmd_elem_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_elem_0.Size = New System.Drawing.Size(115, 24)
        Me.cmd_elem_0.TabIndex = 59
        Me.cmd_elem_0.Text = "Add to section"
        Me.cmd_elem_0.UseVisualStyleBackColor = True
        '
        'cmdClear_0
        '
        Me.cmdClear_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear_0.Location = New System.Drawing.Point(4, 150)
        Me.cmdClear_0.Name = "cmdClear_0"
        Me.cmdClear_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear_0.Size = New System.Drawing.Size(24, 24)
        Me.cmdClear_0.TabIndex = 58
        Me.cmdClear_0.Text = "C"
        Me.cmdClear_0.UseVisualStyleBackColor = True
        '
        'txt_rect_4
        '
        Me.txt_rect_4.AcceptsReturn = True
        Me.txt_rect_4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_rect_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_rect_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_rect_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_rect_4.Location = New System.Drawing.Point(77, 123)
        Me.txt_rect_4.MaxLength = 0
        Me.txt_rect_4.Name = "txt_rect_4"
        Me.txt_rect_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_rect_4.Size = New System.Drawing.Size(67, 20)
        Me.txt_rect_4.TabIndex = 4
        Me.txt_rect_4.Text = " "
        '
        'txt_rect_3
        '
        Me.txt_rect_3.AcceptsReturn = True
        Me.txt_rect_3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_rect_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_rect_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_rect_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_rect_3.Location = New System.Drawing.Point(77, 99)
        Me.txt_rect_3.MaxLength = 0
        Me.txt_rect_3.Name = "txt_rect_3"
        Me.txt_rect_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_rect_3.Size = New System.Drawing.Size(67, 20)
        Me.txt_rect_3.TabIndex = 3
        Me.txt_rect_3.Text = " "
        '
        'txt_rect_2
        '
        Me.txt_rect_2.AcceptsReturn = True
        Me.txt_rect_2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_rect_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_rect_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_rect_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_rect_2.Location = New System.Drawing.Point(77, 75)
        Me.txt_rect_2.MaxLength = 0
        Me.txt_rect_2.Name = "txt_rect_2"
        Me.txt_rect_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_rect_2.Size = New System.Drawing.Size(67, 20)
        Me.txt_rect_2.TabIndex = 2
        Me.txt_rect_2.Text = " "
        '
        'txt_rect_1
        '
        Me.txt_rect_1.AcceptsReturn = True
        Me.txt_rect_1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_rect_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_rect_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_rect_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_rect_1.Location = New System.Drawing.Point(77, 51)
        Me.txt_rect_1.MaxLength = 0
        Me.txt_rect_1.Name = "txt_rect_1"
        Me.txt_rect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_rect_1.Size = New System.Drawing.Size(67, 20)
        Me.txt_rect_1.TabIndex = 1
        Me.txt_rect_1.Text = " "
        '
        'txt_rect_0
        '
        Me.txt_rect_0.AcceptsReturn = True
        Me.txt_rect_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_rect_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_rect_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_rect_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_rect_0.Location = New System.Drawing.Point(77, 27)
        Me.txt_rect_0.MaxLength = 0
        Me.txt_rect_0.Name = "txt_rect_0"
        Me.txt_rect_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_rect_0.Size = New System.Drawing.Size(67, 20)
        Me.txt_rect_0.TabIndex = 0
        Me.txt_rect_0.Text = " "
        '
        '_lbl_rect_4
        '
        Me._lbl_rect_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_rect_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_rect_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_rect_4.Location = New System.Drawing.Point(9, 126)
        Me._lbl_rect_4.Name = "_lbl_rect_4"
        Me._lbl_rect_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_rect_4.Size = New System.Drawing.Size(58, 13)
        Me._lbl_rect_4.TabIndex = 36
        Me._lbl_rect_4.Text = "dist.  yo"
        '
        '_lbl_rect_3
        '
        Me._lbl_rect_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_rect_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_rect_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_rect_3.Location = New System.Drawing.Point(9, 102)
        Me._lbl_rect_3.Name = "_lbl_rect_3"
        Me._lbl_rect_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_rect_3.Size = New System.Drawing.Size(52, 16)
        Me._lbl_rect_3.TabIndex = 35
        Me._lbl_rect_3.Text = "dist.  xo"
        '
        '_lbl_rect_2
        '
        Me._lbl_rect_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_rect_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_rect_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_rect_2.Location = New System.Drawing.Point(9, 78)
        Me._lbl_rect_2.Name = "_lbl_rect_2"
        Me._lbl_rect_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_rect_2.Size = New System.Drawing.Size(58, 16)
        Me._lbl_rect_2.TabIndex = 34
        Me._lbl_rect_2.Text = "theta (deg)"
        '
        '_lbl_rect_1
        '
        Me._lbl_rect_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_rect_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_rect_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_rect_1.Location = New System.Drawing.Point(9, 54)
        Me._lbl_rect_1.Name = "_lbl_rect_1"
        Me._lbl_rect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_rect_1.Size = New System.Drawing.Size(58, 16)
        Me._lbl_rect_1.TabIndex = 33
        Me._lbl_rect_1.Text = "length Ls"
        '
        '_lbl_rect_0
        '
        Me._lbl_rect_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_rect_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_rect_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_rect_0.Location = New System.Drawing.Point(9, 30)
        Me._lbl_rect_0.Name = "_lbl_rect_0"
        Me._lbl_rect_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_rect_0.Size = New System.Drawing.Size(61, 16)
        Me._lbl_rect_0.TabIndex = 32
        Me._lbl_rect_0.Text = "length Lr"
        '
        '_img_elem_0
        '
        Me._img_elem_0.BackColor = System.Drawing.Color.White
        Me._img_elem_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._img_elem_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._img_elem_0.Image = CType(resources.GetObject("_img_elem_0.Image"), System.Drawing.Image)
        Me._img_elem_0.Location = New System.Drawing.Point(10, 10)
        Me._img_elem_0.Name = "_img_elem_0"
        Me._img_elem_0.Size = New System.Drawing.Size(127, 72)
        Me._img_elem_0.TabIndex = 32
        Me._img_elem_0.TabStop = False
        '
        '_tabElement_TabPage1
        '
        Me._tabElement_TabPage1.Controls.Add(Me.Frame2)
        Me._tabElement_TabPage1.ImageIndex = 1
        Me._tabElement_TabPage1.Location = New System.Drawing.Point(4, 37)
        Me._tabElement_TabPage1.Name = "_tabElement_TabPage1"
        Me._tabElement_TabPage1.Size = New System.Drawing.Size(168, 392)
        Me._tabElement_TabPage1.TabIndex = 1
        Me._tabElement_TabPage1.Text = " "
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.frame_circ)
        Me.Frame2.Controls.Add(Me._img_elem_1)
        Me.Frame2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(168, 392)
        Me.Frame2.TabIndex = 37
        '
        'frame_circ
        '
        Me.frame_circ.BackColor = System.Drawing.SystemColors.Control
        Me.frame_circ.Controls.Add(Me.cmd_elem_1)
        Me.frame_circ.Controls.Add(Me.cmdClear_1)
        Me.frame_circ.Controls.Add(Me.txt_circ_0)
        Me.frame_circ.Controls.Add(Me.txt_circ_1)
        Me.frame_circ.Controls.Add(Me.txt_circ_2)
        Me.frame_circ.Controls.Add(Me.txt_circ_3)
        Me.frame_circ.Controls.Add(Me._lbl_circ_0)
        Me.frame_circ.Controls.Add(Me._Label2_0)
        Me.frame_circ.Controls.Add(Me._Label3_0)
        Me.frame_circ.Controls.Add(Me.Label4)
        Me.frame_circ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frame_circ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_circ.Location = New System.Drawing.Point(10, 110)
        Me.frame_circ.Name = "frame_circ"
        Me.frame_circ.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_circ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_circ.Size = New System.Drawing.Size(150, 180)
        Me.frame_circ.TabIndex = 38
        Me.frame_circ.TabStop = False
        Me.frame_circ.Text = "Circular element"
        '
        'cmd_elem_1
        '
        Me.cmd_elem_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_elem_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_elem_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_elem_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_elem_1.Location = New System.Drawing.Point(30, 150)
        Me.cmd_elem_1.Name = "cmd_elem_1"
        Me.cmd_elem_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_elem_1.Size = New System.Drawing.Size(115, 24)
        Me.cmd_elem_1.TabIndex = 60
        Me.cmd_elem_1.Text = "Add to section"
        Me.cmd_elem_1.UseVisualStyleBackColor = True
        '
        'cmdClear_1
        '
        Me.cmdClear_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear_1.Location = New System.Drawing.Point(4, 150)
        Me.cmdClear_1.Name = "cmdClear_1"
        Me.cmdClear_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear_1.Size = New System.Drawing.Size(24, 24)
        Me.cmdClear_1.TabIndex = 59
        Me.cmdClear_1.Text = "C"
        Me.cmdClear_1.UseVisualStyleBackColor = True
        '
        'txt_circ_0
        '
        Me.txt_circ_0.AcceptsReturn = True
        Me.txt_circ_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_circ_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_circ_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_circ_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_circ_0.Location = New System.Drawing.Point(77, 27)
        Me.txt_circ_0.MaxLength = 0
        Me.txt_circ_0.Name = "txt_circ_0"
        Me.txt_circ_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_circ_0.Size = New System.Drawing.Size(67, 20)
        Me.txt_circ_0.TabIndex = 6
        Me.txt_circ_0.Text = " "
        '
        'txt_circ_1
        '
        Me.txt_circ_1.AcceptsReturn = True
        Me.txt_circ_1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_circ_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_circ_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_circ_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_circ_1.Location = New System.Drawing.Point(77, 51)
        Me.txt_circ_1.MaxLength = 0
        Me.txt_circ_1.Name = "txt_circ_1"
        Me.txt_circ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_circ_1.Size = New System.Drawing.Size(67, 20)
        Me.txt_circ_1.TabIndex = 7
        Me.txt_circ_1.Text = " "
        '
        'txt_circ_2
        '
        Me.txt_circ_2.AcceptsReturn = True
        Me.txt_circ_2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_circ_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_circ_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_circ_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_circ_2.Location = New System.Drawing.Point(77, 75)
        Me.txt_circ_2.MaxLength = 0
        Me.txt_circ_2.Name = "txt_circ_2"
        Me.txt_circ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_circ_2.Size = New System.Drawing.Size(67, 20)
        Me.txt_circ_2.TabIndex = 8
        Me.txt_circ_2.Text = " "
        '
        'txt_circ_3
        '
        Me.txt_circ_3.AcceptsReturn = True
        Me.txt_circ_3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_circ_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_circ_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_circ_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_circ_3.Location = New System.Drawing.Point(77, 99)
        Me.txt_circ_3.MaxLength = 0
        Me.txt_circ_3.Name = "txt_circ_3"
        Me.txt_circ_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_circ_3.Size = New System.Drawing.Size(67, 20)
        Me.txt_circ_3.TabIndex = 9
        Me.txt_circ_3.Text = " "
        '
        '_lbl_circ_0
        '
        Me._lbl_circ_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_circ_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_circ_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_circ_0.Location = New System.Drawing.Point(9, 27)
        Me._lbl_circ_0.Name = "_lbl_circ_0"
        Me._lbl_circ_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_circ_0.Size = New System.Drawing.Size(61, 16)
        Me._lbl_circ_0.TabIndex = 42
        Me._lbl_circ_0.Text = "diameter  D"
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label2_0.Location = New System.Drawing.Point(9, 54)
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_0.Size = New System.Drawing.Size(61, 16)
        Me._Label2_0.TabIndex = 41
        Me._Label2_0.Text = "thickness  t"
        '
        '_Label3_0
        '
        Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label3_0.Location = New System.Drawing.Point(9, 78)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_0.Size = New System.Drawing.Size(61, 16)
        Me._Label3_0.TabIndex = 40
        Me._Label3_0.Text = "dist.  xo"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(9, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(58, 16)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "dist.  yo"
        '
        '_img_elem_1
        '
        Me._img_elem_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._img_elem_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._img_elem_1.Image = CType(resources.GetObject("_img_elem_1.Image"), System.Drawing.Image)
        Me._img_elem_1.Location = New System.Drawing.Point(11, 10)
        Me._img_elem_1.Name = "_img_elem_1"
        Me._img_elem_1.Size = New System.Drawing.Size(127, 72)
        Me._img_elem_1.TabIndex = 39
        Me._img_elem_1.TabStop = False
        '
        '_tabElement_TabPage2
        '
        Me._tabElement_TabPage2.Controls.Add(Me.Frame3)
        Me._tabElement_TabPage2.ImageIndex = 2
        Me._tabElement_TabPage2.Location = New System.Drawing.Point(4, 37)
        Me._tabElement_TabPage2.Name = "_tabElement_TabPage2"
        Me._tabElement_TabPage2.Size = New System.Drawing.Size(168, 392)
        Me._tabElement_TabPage2.TabIndex = 2
        Me._tabElement_TabPage2.Text = " "
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.frame_arc)
        Me.Frame3.Controls.Add(Me._img_elem_2)
        Me.Frame3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(0, 0)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(168, 392)
        Me.Frame3.TabIndex = 43
        '
        'frame_arc
        '
        Me.frame_arc.BackColor = System.Drawing.SystemColors.Control
        Me.frame_arc.Controls.Add(Me.cmdClear_2)
        Me.frame_arc.Controls.Add(Me.fraCofG)
        Me.frame_arc.Controls.Add(Me.cmd_elem_2)
        Me.frame_arc.Controls.Add(Me.txt_arc_0)
        Me.frame_arc.Controls.Add(Me.txt_arc_1)
        Me.frame_arc.Controls.Add(Me.txt_arc_2)
        Me.frame_arc.Controls.Add(Me.txt_arc_3)
        Me.frame_arc.Controls.Add(Me.txt_arc_4)
        Me.frame_arc.Controls.Add(Me.txt_arc_5)
        Me.frame_arc.Controls.Add(Me.cmdArc_CofG_0)
        Me.frame_arc.Controls.Add(Me._lbl_arc_0)
        Me.frame_arc.Controls.Add(Me._lbl_arc_1)
        Me.frame_arc.Controls.Add(Me._lbl_arc_2)
        Me.frame_arc.Controls.Add(Me._lbl_arc_3)
        Me.frame_arc.Controls.Add(Me._lbl_arc_4)
        Me.frame_arc.Controls.Add(Me._lbl_arc_5)
        Me.frame_arc.Controls.Add(Me._lbl_arc_6)
        Me.frame_arc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frame_arc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_arc.Location = New System.Drawing.Point(10, 110)
        Me.frame_arc.Name = "frame_arc"
        Me.frame_arc.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_arc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_arc.Size = New System.Drawing.Size(150, 264)
        Me.frame_arc.TabIndex = 44
        Me.frame_arc.TabStop = False
        Me.frame_arc.Text = "Arc of circle"
        '
        'cmdClear_2
        '
        Me.cmdClear_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear_2.Location = New System.Drawing.Point(5, 232)
        Me.cmdClear_2.Name = "cmdClear_2"
        Me.cmdClear_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear_2.Size = New System.Drawing.Size(24, 23)
        Me.cmdClear_2.TabIndex = 60
        Me.cmdClear_2.Text = "C"
        Me.cmdClear_2.UseVisualStyleBackColor = True
        '
        'fraCofG
        '
        Me.fraCofG.BackColor = System.Drawing.SystemColors.Control
        Me.fraCofG.Controls.Add(Me.cmdArc_CofG_1)
        Me.fraCofG.Controls.Add(Me.lbl_arc_9)
        Me.fraCofG.Controls.Add(Me.lbl_arc_8)
        Me.fraCofG.Controls.Add(Me.lbl_arc_7)
        Me.fraCofG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraCofG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCofG.Location = New System.Drawing.Point(11, 152)
        Me.fraCofG.Name = "fraCofG"
        Me.fraCofG.Padding = New System.Windows.Forms.Padding(0)
        Me.fraCofG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCofG.Size = New System.Drawing.Size(139, 76)
        Me.fraCofG.TabIndex = 53
        Me.fraCofG.TabStop = False
        '
        'cmdArc_CofG_1
        '
        Me.cmdArc_CofG_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdArc_CofG_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdArc_CofG_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdArc_CofG_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdArc_CofG_1.Location = New System.Drawing.Point(6, 50)
        Me.cmdArc_CofG_1.Name = "cmdArc_CofG_1"
        Me.cmdArc_CofG_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdArc_CofG_1.Size = New System.Drawing.Size(44, 20)
        Me.cmdArc_CofG_1.TabIndex = 54
        Me.cmdArc_CofG_1.Text = "Done"
        Me.cmdArc_CofG_1.UseVisualStyleBackColor = True
        '
        'lbl_arc_9
        '
        Me.lbl_arc_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_arc_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_arc_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_arc_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_arc_9.Location = New System.Drawing.Point(57, 57)
        Me.lbl_arc_9.Name = "lbl_arc_9"
        Me.lbl_arc_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_arc_9.Size = New System.Drawing.Size(76, 13)
        Me.lbl_arc_9.TabIndex = 57
        Me.lbl_arc_9.Text = "dy"
        '
        'lbl_arc_8
        '
        Me.lbl_arc_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_arc_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_arc_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_arc_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_arc_8.Location = New System.Drawing.Point(57, 45)
        Me.lbl_arc_8.Name = "lbl_arc_8"
        Me.lbl_arc_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_arc_8.Size = New System.Drawing.Size(73, 13)
        Me.lbl_arc_8.TabIndex = 56
        Me.lbl_arc_8.Text = "dx"
        '
        'lbl_arc_7
        '
        Me.lbl_arc_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_arc_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_arc_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_arc_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_arc_7.Location = New System.Drawing.Point(6, 15)
        Me.lbl_arc_7.Name = "lbl_arc_7"
        Me.lbl_arc_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_arc_7.Size = New System.Drawing.Size(127, 32)
        Me.lbl_arc_7.TabIndex = 55
        Me.lbl_arc_7.Text = "Using data above, offset to arc from circle CofG is:"
        '
        'cmd_elem_2
        '
        Me.cmd_elem_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_elem_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_elem_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_elem_2.Location = New System.Drawing.Point(45, 232)
        Me.cmd_elem_2.Name = "cmd_elem_2"
        Me.cmd_elem_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_elem_2.Size = New System.Drawing.Size(100, 23)
        Me.cmd_elem_2.TabIndex = 17
        Me.cmd_elem_2.Text = "Add to section"
        Me.cmd_elem_2.UseVisualStyleBackColor = True
        '
        'txt_arc_0
        '
        Me.txt_arc_0.AcceptsReturn = True
        Me.txt_arc_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_arc_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_arc_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_arc_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_arc_0.Location = New System.Drawing.Point(77, 19)
        Me.txt_arc_0.MaxLength = 0
        Me.txt_arc_0.Name = "txt_arc_0"
        Me.txt_arc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_arc_0.Size = New System.Drawing.Size(67, 20)
        Me.txt_arc_0.TabIndex = 11
        Me.txt_arc_0.Text = " "
        '
        'txt_arc_1
        '
        Me.txt_arc_1.AcceptsReturn = True
        Me.txt_arc_1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_arc_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_arc_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_arc_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_arc_1.Location = New System.Drawing.Point(77, 42)
        Me.txt_arc_1.MaxLength = 0
        Me.txt_arc_1.Name = "txt_arc_1"
        Me.txt_arc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_arc_1.Size = New System.Drawing.Size(67, 20)
        Me.txt_arc_1.TabIndex = 12
        Me.txt_arc_1.Text = " "
        '
        'txt_arc_2
        '
        Me.txt_arc_2.AcceptsReturn = True
        Me.txt_arc_2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_arc_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_arc_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_arc_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_arc_2.Location = New System.Drawing.Point(77, 63)
        Me.txt_arc_2.MaxLength = 0
        Me.txt_arc_2.Name = "txt_arc_2"
        Me.txt_arc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_arc_2.Size = New System.Drawing.Size(67, 20)
        Me.txt_arc_2.TabIndex = 13
        Me.txt_arc_2.Text = " "
        '
        'txt_arc_3
        '
        Me.txt_arc_3.AcceptsReturn = True
        Me.txt_arc_3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_arc_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_arc_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_arc_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_arc_3.Location = New System.Drawing.Point(77, 84)
        Me.txt_arc_3.MaxLength = 0
        Me.txt_arc_3.Name = "txt_arc_3"
        Me.txt_arc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_arc_3.Size = New System.Drawing.Size(67, 20)
        Me.txt_arc_3.TabIndex = 14
        Me.txt_arc_3.Text = " "
        '
        'txt_arc_4
        '
        Me.txt_arc_4.AcceptsReturn = True
        Me.txt_arc_4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_arc_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_arc_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_arc_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_arc_4.Location = New System.Drawing.Point(77, 105)
        Me.txt_arc_4.MaxLength = 0
        Me.txt_arc_4.Name = "txt_arc_4"
        Me.txt_arc_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_arc_4.Size = New System.Drawing.Size(67, 20)
        Me.txt_arc_4.TabIndex = 15
        Me.txt_arc_4.Text = " "
        '
        'txt_arc_5
        '
        Me.txt_arc_5.AcceptsReturn = True
        Me.txt_arc_5.BackColor = System.Drawing.SystemColors.Window
        Me.txt_arc_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_arc_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_arc_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_arc_5.Location = New System.Drawing.Point(77, 126)
        Me.txt_arc_5.MaxLength = 0
        Me.txt_arc_5.Name = "txt_arc_5"
        Me.txt_arc_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_arc_5.Size = New System.Drawing.Size(67, 20)
        Me.txt_arc_5.TabIndex = 16
        Me.txt_arc_5.Text = " "
        '
        'cmdArc_CofG_0
        '
        Me.cmdArc_CofG_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdArc_CofG_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdArc_CofG_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdArc_CofG_0.Location = New System.Drawing.Point(84, 177)
        Me.cmdArc_CofG_0.Name = "cmdArc_CofG_0"
        Me.cmdArc_CofG_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdArc_CofG_0.Size = New System.Drawing.Size(60, 21)
        Me.cmdArc_CofG_0.TabIndex = 45
        Me.cmdArc_CofG_0.Text = "calculate"
        Me.cmdArc_CofG_0.UseVisualStyleBackColor = False
        '
        '_lbl_arc_0
        '
        Me._lbl_arc_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_arc_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_arc_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_arc_0.Location = New System.Drawing.Point(12, 24)
        Me._lbl_arc_0.Name = "_lbl_arc_0"
        Me._lbl_arc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_arc_0.Size = New System.Drawing.Size(58, 16)
        Me._lbl_arc_0.TabIndex = 52
        Me._lbl_arc_0.Text = "diameter D"
        '
        '_lbl_arc_1
        '
        Me._lbl_arc_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_arc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_arc_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_arc_1.Location = New System.Drawing.Point(12, 45)
        Me._lbl_arc_1.Name = "_lbl_arc_1"
        Me._lbl_arc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_arc_1.Size = New System.Drawing.Size(58, 16)
        Me._lbl_arc_1.TabIndex = 51
        Me._lbl_arc_1.Text = "thickness t"
        '
        '_lbl_arc_2
        '
        Me._lbl_arc_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_arc_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_arc_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_arc_2.Location = New System.Drawing.Point(12, 66)
        Me._lbl_arc_2.Name = "_lbl_arc_2"
        Me._lbl_arc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_arc_2.Size = New System.Drawing.Size(58, 16)
        Me._lbl_arc_2.TabIndex = 50
        Me._lbl_arc_2.Text = "beta (deg)"
        '
        '_lbl_arc_3
        '
        Me._lbl_arc_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_arc_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_arc_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_arc_3.Location = New System.Drawing.Point(12, 87)
        Me._lbl_arc_3.Name = "_lbl_arc_3"
        Me._lbl_arc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_arc_3.Size = New System.Drawing.Size(58, 16)
        Me._lbl_arc_3.TabIndex = 49
        Me._lbl_arc_3.Text = "theta (deg)"
        '
        '_lbl_arc_4
        '
        Me._lbl_arc_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_arc_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_arc_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_arc_4.Location = New System.Drawing.Point(12, 108)
        Me._lbl_arc_4.Name = "_lbl_arc_4"
        Me._lbl_arc_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_arc_4.Size = New System.Drawing.Size(58, 16)
        Me._lbl_arc_4.TabIndex = 48
        Me._lbl_arc_4.Text = "dist. xo "
        '
        '_lbl_arc_5
        '
        Me._lbl_arc_5.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_arc_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_arc_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_arc_5.Location = New System.Drawing.Point(12, 129)
        Me._lbl_arc_5.Name = "_lbl_arc_5"
        Me._lbl_arc_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_arc_5.Size = New System.Drawing.Size(49, 16)
        Me._lbl_arc_5.TabIndex = 47
        Me._lbl_arc_5.Text = "dist. yo "
        '
        '_lbl_arc_6
        '
        Me._lbl_arc_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_arc_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_arc_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_arc_6.Location = New System.Drawing.Point(9, 160)
        Me._lbl_arc_6.Name = "_lbl_arc_6"
        Me._lbl_arc_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_arc_6.Size = New System.Drawing.Size(73, 65)
        Me._lbl_arc_6.TabIndex = 46
        Me._lbl_arc_6.Text = "Calculate the distance from centre of circle to CofG of arc"
        '
        '_img_elem_2
        '
        Me._img_elem_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._img_elem_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._img_elem_2.Image = CType(resources.GetObject("_img_elem_2.Image"), System.Drawing.Image)
        Me._img_elem_2.Location = New System.Drawing.Point(10, 10)
        Me._img_elem_2.Name = "_img_elem_2"
        Me._img_elem_2.Size = New System.Drawing.Size(127, 92)
        Me._img_elem_2.TabIndex = 45
        Me._img_elem_2.TabStop = False
        '
        '_tabElement_ImageList
        '
        Me._tabElement_ImageList.ImageStream = CType(resources.GetObject("_tabElement_ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me._tabElement_ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me._tabElement_ImageList.Images.SetKeyName(0, "")
        Me._tabElement_ImageList.Images.SetKeyName(1, "")
        Me._tabElement_ImageList.Images.SetKeyName(2, "")
        '
        'lbl_out_12
        '
        Me.lbl_out_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_out_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_out_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_out_12.Location = New System.Drawing.Point(685, 457)
        Me.lbl_out_12.Name = "lbl_out_12"
        Me.lbl_out_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_out_12.Size = New System.Drawing.Size(100, 13)
        Me.lbl_out_12.TabIndex = 131
        Me.lbl_out_12.Text = " "
        Me.lbl_out_12.Visible = False
        '
        'lblMohr
        '
        Me.lblMohr.BackColor = System.Drawing.SystemColors.Control
        Me.lblMohr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMohr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMohr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMohr.Location = New System.Drawing.Point(945, 108)
        Me.lblMohr.Name = "lblMohr"
        Me.lblMohr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMohr.Size = New System.Drawing.Size(122, 17)
        Me.lblMohr.TabIndex = 128
        Me.lblMohr.Text = "Mohr's circle of inertias"
        Me.lblMohr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMohr.Visible = False
        '
        'img_axes_2
        '
        Me.img_axes_2.BackColor = System.Drawing.Color.White
        Me.img_axes_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_axes_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_axes_2.Image = CType(resources.GetObject("img_axes_2.Image"), System.Drawing.Image)
        Me.img_axes_2.Location = New System.Drawing.Point(195, 35)
        Me.img_axes_2.Name = "img_axes_2"
        Me.img_axes_2.Size = New System.Drawing.Size(132, 132)
        Me.img_axes_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.img_axes_2.TabIndex = 137
        Me.img_axes_2.TabStop = False
        '
        'img_axes_1
        '
        Me.img_axes_1.BackColor = System.Drawing.Color.White
        Me.img_axes_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_axes_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_axes_1.Image = CType(resources.GetObject("img_axes_1.Image"), System.Drawing.Image)
        Me.img_axes_1.Location = New System.Drawing.Point(195, 35)
        Me.img_axes_1.Name = "img_axes_1"
        Me.img_axes_1.Size = New System.Drawing.Size(132, 132)
        Me.img_axes_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.img_axes_1.TabIndex = 138
        Me.img_axes_1.TabStop = False
        '
        'img_axes_0
        '
        Me.img_axes_0.BackColor = System.Drawing.Color.White
        Me.img_axes_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_axes_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_axes_0.Image = CType(resources.GetObject("img_axes_0.Image"), System.Drawing.Image)
        Me.img_axes_0.Location = New System.Drawing.Point(195, 35)
        Me.img_axes_0.Name = "img_axes_0"
        Me.img_axes_0.Size = New System.Drawing.Size(132, 132)
        Me.img_axes_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.img_axes_0.TabIndex = 139
        Me.img_axes_0.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(198, 317)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(88, 16)
        Me.Label7.TabIndex = 125
        Me.Label7.Text = "Element data"
        '
        'lbl_error
        '
        Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_error.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_error.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_error.ForeColor = System.Drawing.Color.Red
        Me.lbl_error.Location = New System.Drawing.Point(333, 149)
        Me.lbl_error.Name = "lbl_error"
        Me.lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_error.Size = New System.Drawing.Size(199, 19)
        Me.lbl_error.TabIndex = 123
        Me.lbl_error.Text = " "
        Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_notes
        '
        Me.lbl_notes.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_notes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_notes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_notes.Location = New System.Drawing.Point(336, 36)
        Me.lbl_notes.Name = "lbl_notes"
        Me.lbl_notes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_notes.Size = New System.Drawing.Size(222, 109)
        Me.lbl_notes.TabIndex = 122
        Me.lbl_notes.Text = " "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(447, 317)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(111, 15)
        Me.Label1.TabIndex = 121
        Me.Label1.Text = "Check to view or print"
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
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM, Me.mnuViewSection, Me.mnu_exit, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1194, 24)
        Me.MainMenu1.TabIndex = 142
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me._mnuFile_3, Me.mnuFileExit, Me.ToolStripMenuItem1, Me.RecentElementFilesToolStripMenuItem})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "&File"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Image = CType(resources.GetObject("mnuFileOpen.Image"), System.Drawing.Image)
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(189, 22)
        Me.mnuFileOpen.Text = "&Open section data..."
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = CType(resources.GetObject("mnuFileSave.Image"), System.Drawing.Image)
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.Size = New System.Drawing.Size(189, 22)
        Me.mnuFileSave.Text = "&Save section.."
        '
        '_mnuFile_3
        '
        Me._mnuFile_3.Name = "_mnuFile_3"
        Me._mnuFile_3.Size = New System.Drawing.Size(186, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(189, 22)
        Me.mnuFileExit.Text = "&Exit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(186, 6)
        '
        'RecentElementFilesToolStripMenuItem
        '
        Me.RecentElementFilesToolStripMenuItem.Name = "RecentElementFilesToolStripMenuItem"
        Me.RecentElementFilesToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.RecentElementFilesToolStripMenuItem.Text = "Recent element files..."
        '
        'mnuPrintM
        '
        Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
        Me.mnuPrintM.Name = "mnuPrintM"
        Me.mnuPrintM.Size = New System.Drawing.Size(89, 20)
        Me.mnuPrintM.Text = "&Print output  "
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
        'mnuViewSection
        '
        Me.mnuViewSection.Name = "mnuViewSection"
        Me.mnuViewSection.Size = New System.Drawing.Size(88, 20)
        Me.mnuViewSection.Text = "&View section "
        '
        'mnu_exit
        '
        Me.mnu_exit.Name = "mnu_exit"
        Me.mnu_exit.Size = New System.Drawing.Size(47, 20)
        Me.mnu_exit.Text = "&Exit   "
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp_0, Me.ToolStripSeparator1, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpM.Text = "Help"
        '
        'mnuHelp_0
        '
        Me.mnuHelp_0.Image = CType(resources.GetObject("mnuHelp_0.Image"), System.Drawing.Image)
        Me.mnuHelp_0.Name = "mnuHelp_0"
        Me.mnuHelp_0.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelp_0.Text = "Contents"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(119, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'chkDrawPlasticAxes
        '
        Me.chkDrawPlasticAxes.AutoSize = True
        Me.chkDrawPlasticAxes.Location = New System.Drawing.Point(454, 404)
        Me.chkDrawPlasticAxes.Name = "chkDrawPlasticAxes"
        Me.chkDrawPlasticAxes.Size = New System.Drawing.Size(82, 17)
        Me.chkDrawPlasticAxes.TabIndex = 143
        Me.chkDrawPlasticAxes.Text = "Plastic axes"
        Me.chkDrawPlasticAxes.UseVisualStyleBackColor = True
        '
        'chkDrawOrigin
        '
        Me.chkDrawOrigin.AutoSize = True
        Me.chkDrawOrigin.Location = New System.Drawing.Point(454, 352)
        Me.chkDrawOrigin.Name = "chkDrawOrigin"
        Me.chkDrawOrigin.Size = New System.Drawing.Size(53, 17)
        Me.chkDrawOrigin.TabIndex = 144
        Me.chkDrawOrigin.Text = "Origin"
        Me.chkDrawOrigin.UseVisualStyleBackColor = True
        '
        'chkDrawGeometricAxes
        '
        Me.chkDrawGeometricAxes.AutoSize = True
        Me.chkDrawGeometricAxes.Location = New System.Drawing.Point(454, 369)
        Me.chkDrawGeometricAxes.Name = "chkDrawGeometricAxes"
        Me.chkDrawGeometricAxes.Size = New System.Drawing.Size(99, 17)
        Me.chkDrawGeometricAxes.TabIndex = 145
        Me.chkDrawGeometricAxes.Text = "Geometric axes"
        Me.chkDrawGeometricAxes.UseVisualStyleBackColor = True
        '
        'chkFillShapes
        '
        Me.chkFillShapes.AutoSize = True
        Me.chkFillShapes.Location = New System.Drawing.Point(454, 423)
        Me.chkFillShapes.Name = "chkFillShapes"
        Me.chkFillShapes.Size = New System.Drawing.Size(83, 17)
        Me.chkFillShapes.TabIndex = 146
        Me.chkFillShapes.Text = "Fill elements"
        Me.chkFillShapes.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyAllToolStripMenuItem, Me.CopySelectionToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 48)
        '
        'CopyAllToolStripMenuItem
        '
        Me.CopyAllToolStripMenuItem.Name = "CopyAllToolStripMenuItem"
        Me.CopyAllToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CopyAllToolStripMenuItem.Text = "Copy all"
        '
        'CopySelectionToolStripMenuItem
        '
        Me.CopySelectionToolStripMenuItem.Name = "CopySelectionToolStripMenuItem"
        Me.CopySelectionToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CopySelectionToolStripMenuItem.Text = "Copy selection"
        '
        'RTBresults
        '
        Me.RTBresults.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RTBresults.Location = New System.Drawing.Point(934, 54)
        Me.RTBresults.Name = "RTBresults"
        Me.RTBresults.Size = New System.Drawing.Size(244, 417)
        Me.RTBresults.TabIndex = 148
        Me.RTBresults.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(937, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 13)
        Me.Label9.TabIndex = 149
        Me.Label9.Text = "Results as text"
        '
        'frm_sect_comp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1194, 484)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.RTBresults)
        Me.Controls.Add(Me.chkFillShapes)
        Me.Controls.Add(Me.chkDrawGeometricAxes)
        Me.Controls.Add(Me.cmd_std_sect)
        Me.Controls.Add(Me.lbl_out_13)
        Me.Controls.Add(Me.chkDrawOrigin)
        Me.Controls.Add(Me.chkDrawPlasticAxes)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.img_axes_2)
        Me.Controls.Add(Me.imgMohr)
        Me.Controls.Add(Me.cmd_new_sect)
        Me.Controls.Add(Me.grdElements)
        Me.Controls.Add(Me.lbl_out_14)
        Me.Controls.Add(Me.cmdViewSection)
        Me.Controls.Add(Me.chkElementNumbers)
        Me.Controls.Add(Me.chkDrawPrincipalAxes)
        Me.Controls.Add(Me.fraResults)
        Me.Controls.Add(Me.fraStandardSections)
        Me.Controls.Add(Me.cmdDeleteElement)
        Me.Controls.Add(Me.cmd_DataRestore)
        Me.Controls.Add(Me.cmd_DataSave)
        Me.Controls.Add(Me.pic_sect)
        Me.Controls.Add(Me.cmd_done)
        Me.Controls.Add(Me.tabElement)
        Me.Controls.Add(Me.lbl_out_12)
        Me.Controls.Add(Me.lblMohr)
        Me.Controls.Add(Me.img_axes_1)
        Me.Controls.Add(Me.img_axes_0)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbl_error)
        Me.Controls.Add(Me.lbl_notes)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_sect_comp"
        Me.Text = "Form1"
        CType(Me.grdElements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraResults.ResumeLayout(False)
        Me.fraResults.PerformLayout()
        Me.fraStandardSections.ResumeLayout(False)
        CType(Me.imgMohr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_sect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabElement.ResumeLayout(False)
        Me._tabElement_TabPage0.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.frame_rect.ResumeLayout(False)
        Me.frame_rect.PerformLayout()
        CType(Me._img_elem_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabElement_TabPage1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.frame_circ.ResumeLayout(False)
        Me.frame_circ.PerformLayout()
        CType(Me._img_elem_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabElement_TabPage2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.frame_arc.ResumeLayout(False)
        Me.frame_arc.PerformLayout()
        Me.fraCofG.ResumeLayout(False)
        CType(Me._img_elem_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_axes_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_axes_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_axes_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
