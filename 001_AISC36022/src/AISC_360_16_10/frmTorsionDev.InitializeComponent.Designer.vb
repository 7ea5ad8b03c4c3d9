Namespace AISC_360_16_10
Partial Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTorsionDev))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_Fy = New System.Windows.Forms.TextBox()
        Me.txt_Lb_LTB = New System.Windows.Forms.TextBox()
        Me.lblBeamLength = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnufileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMRU = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFactors = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuprintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_calc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConvert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuHelp_2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.fraMessages = New System.Windows.Forms.GroupBox()
        Me.lstErrors = New System.Windows.Forms.ListBox()
        Me.lstWarnings = New System.Windows.Forms.ListBox()
        Me.lbl_lstErrors = New System.Windows.Forms.Label()
        Me.Lbl_LstWarnings = New System.Windows.Forms.Label()
        Me.cboSections = New System.Windows.Forms.ComboBox()
        Me.cmdShape_All = New System.Windows.Forms.Button()
        Me.lblsection = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_1 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_2 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_3 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_4 = New System.Windows.Forms.Label()
        Me.cmdViewSection = New System.Windows.Forms.Button()
        Me.cmdDisplaySectProps = New System.Windows.Forms.Button()
        Me.cboSectionFile = New System.Windows.Forms.ComboBox()
        Me._lblLine_5 = New System.Windows.Forms.Label()
        Me._lblLine_4 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_19 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_0 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblGrade = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lbl_Fy = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPhiNonstandard = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optDesignASD = New System.Windows.Forms.RadioButton()
        Me.optDesignLRFD = New System.Windows.Forms.RadioButton()
        Me.lstSteel = New System.Windows.Forms.ListBox()
        Me.optUnits_1 = New System.Windows.Forms.RadioButton()
        Me.optUnits_0 = New System.Windows.Forms.RadioButton()
        Me.txtInput_0 = New System.Windows.Forms.TextBox()
        Me.lstSteelGrade = New System.Windows.Forms.ListBox()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me._lblLine_3 = New System.Windows.Forms.Label()
        Me._lblLine_2 = New System.Windows.Forms.Label()
        Me._lblLine_1 = New System.Windows.Forms.Label()
        Me._lblLine_0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.imgShape_0 = New System.Windows.Forms.PictureBox()
        Me.imgShape_1 = New System.Windows.Forms.PictureBox()
        Me.imgShape_3 = New System.Windows.Forms.PictureBox()
        Me.imgShape_2 = New System.Windows.Forms.PictureBox()
        Me.lblGeneral_0 = New System.Windows.Forms.Label()
        Me._lblGeneral_3 = New System.Windows.Forms.Label()
        Me._lblGeneral_4 = New System.Windows.Forms.Label()
        Me.lblGeneral_7 = New System.Windows.Forms.Label()
        Me._lblGeneral_1 = New System.Windows.Forms.Label()
        Me.lbl_Fy_set = New System.Windows.Forms.Label()
        Me.dlgPrint = New System.Windows.Forms.PrintDialog()
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.Lbl_sec_data_11 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_5 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_9 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_8 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_7 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_6 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_10 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_12 = New System.Windows.Forms.Label()
        Me.lblWn2 = New System.Windows.Forms.Label()
        Me.lblSw2 = New System.Windows.Forms.Label()
        Me.lblSw3 = New System.Windows.Forms.Label()
        Me.lblEo = New System.Windows.Forms.Label()
        Me.fraSection = New System.Windows.Forms.GroupBox()
        Me.cmdUserSection = New System.Windows.Forms.Button()
        Me.cmdShape_reverse = New System.Windows.Forms.Button()
        Me.cmdShape_CHS = New System.Windows.Forms.Button()
        Me.cmdShape_RHS = New System.Windows.Forms.Button()
        Me.cmdShape_C = New System.Windows.Forms.Button()
        Me.cmdShape_I = New System.Windows.Forms.Button()
        Me.fraTorsionLoads = New System.Windows.Forms.GroupBox()
        Me.lblAlphaL = New System.Windows.Forms.Label()
        Me.lblSelectedCase = New System.Windows.Forms.Label()
        Me.lblLoadCase = New System.Windows.Forms.Label()
        Me.picLoadcase = New System.Windows.Forms.PictureBox()
        Me.lsvLoadCases = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lbl_L = New System.Windows.Forms.Label()
        Me.txtSpan = New System.Windows.Forms.TextBox()
        Me.txtAlphaL = New System.Windows.Forms.TextBox()
        Me.txtTorque = New System.Windows.Forms.TextBox()
        Me.lblTorque = New System.Windows.Forms.Label()
        Me.btnRunCheck = New System.Windows.Forms.Button()
        Me.txtCalcDetails = New System.Windows.Forms.TextBox()
        Me.dgvFlexPoints = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDGVdelete = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.imgListLoadCases = New System.Windows.Forms.ImageList(Me.components)
        Me.dgvResults = New System.Windows.Forms.DataGridView()
        Me.ImageList_IR = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRun2Danalysis = New System.Windows.Forms.Button()
        Me.btnAnalyse2D = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnHelp2D = New System.Windows.Forms.Button()
        Me.dgvTop10 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainMenu1.SuspendLayout()
        Me.fraMessages.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSection.SuspendLayout()
        Me.fraTorsionLoads.SuspendLayout()
        CType(Me.picLoadcase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlexPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvTop10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 15000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'txt_Fy
        '
        Me.txt_Fy.AcceptsReturn = True
        Me.txt_Fy.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Fy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Fy.Location = New System.Drawing.Point(137, 167)
        Me.txt_Fy.MaxLength = 0
        Me.txt_Fy.Name = "txt_Fy"
        Me.txt_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Fy.Size = New System.Drawing.Size(66, 20)
        Me.txt_Fy.TabIndex = 17
        Me.txt_Fy.Text = " "
        Me.ToolTip1.SetToolTip(Me.txt_Fy, " To use a specific value of Fy, click on the input box then enter Fy """)
        '
        'txt_Lb_LTB
        '
        Me.txt_Lb_LTB.AcceptsReturn = True
        Me.txt_Lb_LTB.BackColor = System.Drawing.Color.White
        Me.txt_Lb_LTB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Lb_LTB.Location = New System.Drawing.Point(145, 279)
        Me.txt_Lb_LTB.MaxLength = 0
        Me.txt_Lb_LTB.Name = "txt_Lb_LTB"
        Me.txt_Lb_LTB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Lb_LTB.Size = New System.Drawing.Size(62, 20)
        Me.txt_Lb_LTB.TabIndex = 0
        Me.txt_Lb_LTB.Text = " "
        '
        'lblBeamLength
        '
        Me.lblBeamLength.BackColor = System.Drawing.SystemColors.Control
        Me.lblBeamLength.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBeamLength.Location = New System.Drawing.Point(13, 282)
        Me.lblBeamLength.Name = "lblBeamLength"
        Me.lblBeamLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBeamLength.Size = New System.Drawing.Size(113, 17)
        Me.lblBeamLength.TabIndex = 28
        Me.lblBeamLength.Text = "Lb    LTB (F.)"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuFactors, Me.mnuprintM, Me.mnu_calc, Me.mnuConvert, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1334, 24)
        Me.MainMenu1.TabIndex = 68
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.ToolStripMenuItem1, Me.mnufileExit, Me.ToolStripMenuItem2, Me.mnuMRU})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "File"
        '
        'mnuOpen
        '
        Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(160, 22)
        Me.mnuOpen.Text = "Open input data"
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(160, 22)
        Me.mnuSave.Text = "Save input data"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(157, 6)
        '
        'mnufileExit
        '
        Me.mnufileExit.Name = "mnufileExit"
        Me.mnufileExit.Size = New System.Drawing.Size(160, 22)
        Me.mnufileExit.Text = "Exit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(157, 6)
        '
        'mnuMRU
        '
        Me.mnuMRU.Name = "mnuMRU"
        Me.mnuMRU.Size = New System.Drawing.Size(160, 22)
        Me.mnuMRU.Text = "Previous files..."
        '
        'mnuFactors
        '
        Me.mnuFactors.Name = "mnuFactors"
        Me.mnuFactors.Size = New System.Drawing.Size(55, 20)
        Me.mnuFactors.Text = "Set Phi"
        Me.mnuFactors.Visible = False
        '
        'mnuprintM
        '
        Me.mnuprintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
        Me.mnuprintM.Name = "mnuprintM"
        Me.mnuprintM.Size = New System.Drawing.Size(95, 20)
        Me.mnuprintM.Text = "Print output    "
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
        'mnu_calc
        '
        Me.mnu_calc.Name = "mnu_calc"
        Me.mnu_calc.Size = New System.Drawing.Size(82, 20)
        Me.mnu_calc.Text = "Calculator   "
        '
        'mnuConvert
        '
        Me.mnuConvert.Name = "mnuConvert"
        Me.mnuConvert.Size = New System.Drawing.Size(90, 20)
        Me.mnuConvert.Text = "Convert units"
        Me.mnuConvert.Visible = False
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me._mnuHelp_2, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpM.Text = "Help"
        '
        'mnuHelp
        '
        Me.mnuHelp.Image = CType(resources.GetObject("mnuHelp.Image"), System.Drawing.Image)
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelp.Text = "Contents"
        '
        '_mnuHelp_2
        '
        Me._mnuHelp_2.Name = "_mnuHelp_2"
        Me._mnuHelp_2.Size = New System.Drawing.Size(119, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'fraMessages
        '
        Me.fraMessages.BackColor = System.Drawing.SystemColors.Control
        Me.fraMessages.Controls.Add(Me.lstErrors)
        Me.fraMessages.Controls.Add(Me.lstWarnings)
        Me.fraMessages.Controls.Add(Me.lbl_lstErrors)
        Me.fraMessages.Controls.Add(Me.Lbl_LstWarnings)
        Me.fraMessages.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMessages.Location = New System.Drawing.Point(10, 470)
        Me.fraMessages.Name = "fraMessages"
        Me.fraMessages.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMessages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMessages.Size = New System.Drawing.Size(432, 152)
        Me.fraMessages.TabIndex = 124
        Me.fraMessages.TabStop = False
        Me.fraMessages.Text = "Messages"
        '
        'lstErrors
        '
        Me.lstErrors.BackColor = System.Drawing.Color.White
        Me.lstErrors.ForeColor = System.Drawing.Color.White
        Me.lstErrors.Location = New System.Drawing.Point(211, 56)
        Me.lstErrors.Name = "lstErrors"
        Me.lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstErrors.Size = New System.Drawing.Size(202, 69)
        Me.lstErrors.TabIndex = 126
        '
        'lstWarnings
        '
        Me.lstWarnings.BackColor = System.Drawing.Color.White
        Me.lstWarnings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstWarnings.Location = New System.Drawing.Point(3, 57)
        Me.lstWarnings.Name = "lstWarnings"
        Me.lstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstWarnings.Size = New System.Drawing.Size(202, 69)
        Me.lstWarnings.TabIndex = 125
        '
        'lbl_lstErrors
        '
        Me.lbl_lstErrors.BackColor = System.Drawing.Color.Red
        Me.lbl_lstErrors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_lstErrors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lstErrors.ForeColor = System.Drawing.Color.White
        Me.lbl_lstErrors.Location = New System.Drawing.Point(211, 36)
        Me.lbl_lstErrors.Name = "lbl_lstErrors"
        Me.lbl_lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_lstErrors.Size = New System.Drawing.Size(202, 19)
        Me.lbl_lstErrors.TabIndex = 128
        Me.lbl_lstErrors.Text = "Errors"
        Me.lbl_lstErrors.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_lstErrors.Visible = False
        '
        'Lbl_LstWarnings
        '
        Me.Lbl_LstWarnings.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_LstWarnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_LstWarnings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_LstWarnings.Location = New System.Drawing.Point(2, 36)
        Me.Lbl_LstWarnings.Name = "Lbl_LstWarnings"
        Me.Lbl_LstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_LstWarnings.Size = New System.Drawing.Size(202, 19)
        Me.Lbl_LstWarnings.TabIndex = 127
        Me.Lbl_LstWarnings.Text = "Warnings"
        Me.Lbl_LstWarnings.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lbl_LstWarnings.Visible = False
        '
        'cboSections
        '
        Me.cboSections.FormattingEnabled = True
        Me.cboSections.Location = New System.Drawing.Point(18, 68)
        Me.cboSections.Name = "cboSections"
        Me.cboSections.Size = New System.Drawing.Size(182, 21)
        Me.cboSections.TabIndex = 0
        '
        'cmdShape_All
        '
        Me.cmdShape_All.Enabled = False
        Me.cmdShape_All.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShape_All.Location = New System.Drawing.Point(20, 42)
        Me.cmdShape_All.Name = "cmdShape_All"
        Me.cmdShape_All.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_All.TabIndex = 234
        Me.cmdShape_All.Text = "All"
        Me.cmdShape_All.UseVisualStyleBackColor = True
        '
        'lblsection
        '
        Me.lblsection.BackColor = System.Drawing.SystemColors.Control
        Me.lblsection.ForeColor = System.Drawing.Color.Black
        Me.lblsection.Location = New System.Drawing.Point(59, 140)
        Me.lblsection.Name = "lblsection"
        Me.lblsection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblsection.Size = New System.Drawing.Size(143, 16)
        Me.lblsection.TabIndex = 43
        Me.lblsection.Text = " "
        '
        'Lbl_sec_data_1
        '
        Me.Lbl_sec_data_1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_1.Location = New System.Drawing.Point(6, 212)
        Me.Lbl_sec_data_1.Name = "Lbl_sec_data_1"
        Me.Lbl_sec_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_1.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_sec_data_1.TabIndex = 188
        Me.Lbl_sec_data_1.Text = "D"
        '
        'Lbl_sec_data_2
        '
        Me.Lbl_sec_data_2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_2.Location = New System.Drawing.Point(6, 232)
        Me.Lbl_sec_data_2.Name = "Lbl_sec_data_2"
        Me.Lbl_sec_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_2.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_sec_data_2.TabIndex = 187
        Me.Lbl_sec_data_2.Text = "B1"
        '
        'Lbl_sec_data_3
        '
        Me.Lbl_sec_data_3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_3.Location = New System.Drawing.Point(112, 232)
        Me.Lbl_sec_data_3.Name = "Lbl_sec_data_3"
        Me.Lbl_sec_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_3.Size = New System.Drawing.Size(83, 14)
        Me.Lbl_sec_data_3.TabIndex = 186
        Me.Lbl_sec_data_3.Text = "Tf1"
        '
        'Lbl_sec_data_4
        '
        Me.Lbl_sec_data_4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_4.Location = New System.Drawing.Point(112, 212)
        Me.Lbl_sec_data_4.Name = "Lbl_sec_data_4"
        Me.Lbl_sec_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_4.Size = New System.Drawing.Size(81, 14)
        Me.Lbl_sec_data_4.TabIndex = 185
        Me.Lbl_sec_data_4.Text = "tw"
        '
        'cmdViewSection
        '
        Me.cmdViewSection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdViewSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdViewSection.Location = New System.Drawing.Point(156, 185)
        Me.cmdViewSection.Name = "cmdViewSection"
        Me.cmdViewSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdViewSection.Size = New System.Drawing.Size(39, 22)
        Me.cmdViewSection.TabIndex = 179
        Me.cmdViewSection.Text = "View"
        Me.cmdViewSection.UseVisualStyleBackColor = True
        '
        'cmdDisplaySectProps
        '
        Me.cmdDisplaySectProps.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDisplaySectProps.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDisplaySectProps.Location = New System.Drawing.Point(120, 185)
        Me.cmdDisplaySectProps.Name = "cmdDisplaySectProps"
        Me.cmdDisplaySectProps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDisplaySectProps.Size = New System.Drawing.Size(16, 16)
        Me.cmdDisplaySectProps.TabIndex = 156
        Me.cmdDisplaySectProps.UseVisualStyleBackColor = False
        Me.cmdDisplaySectProps.Visible = False
        '
        'cboSectionFile
        '
        Me.cboSectionFile.BackColor = System.Drawing.SystemColors.Control
        Me.cboSectionFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSectionFile.Location = New System.Drawing.Point(20, 21)
        Me.cboSectionFile.Name = "cboSectionFile"
        Me.cboSectionFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSectionFile.Size = New System.Drawing.Size(182, 21)
        Me.cboSectionFile.TabIndex = 36
        Me.cboSectionFile.Text = "British"
        '
        '_lblLine_5
        '
        Me._lblLine_5.BackColor = System.Drawing.Color.DarkGray
        Me._lblLine_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_5.Location = New System.Drawing.Point(7, 176)
        Me._lblLine_5.Name = "_lblLine_5"
        Me._lblLine_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_5.Size = New System.Drawing.Size(207, 2)
        Me._lblLine_5.TabIndex = 172
        Me._lblLine_5.Text = "Label2"
        '
        '_lblLine_4
        '
        Me._lblLine_4.BackColor = System.Drawing.Color.DarkGray
        Me._lblLine_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_4.Location = New System.Drawing.Point(7, 131)
        Me._lblLine_4.Name = "_lblLine_4"
        Me._lblLine_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_4.Size = New System.Drawing.Size(208, 2)
        Me._lblLine_4.TabIndex = 171
        Me._lblLine_4.Text = "Label2"
        '
        'Lbl_sec_data_19
        '
        Me.Lbl_sec_data_19.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_19.Location = New System.Drawing.Point(6, 193)
        Me.Lbl_sec_data_19.Name = "Lbl_sec_data_19"
        Me.Lbl_sec_data_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_19.Size = New System.Drawing.Size(104, 14)
        Me.Lbl_sec_data_19.TabIndex = 45
        Me.Lbl_sec_data_19.Text = "Flexural properties"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(9, 140)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(48, 17)
        Me.Label26.TabIndex = 44
        Me.Label26.Text = "Section"
        '
        'Lbl_sec_data_0
        '
        Me.Lbl_sec_data_0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_0.Location = New System.Drawing.Point(6, 295)
        Me.Lbl_sec_data_0.Name = "Lbl_sec_data_0"
        Me.Lbl_sec_data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_0.Size = New System.Drawing.Size(128, 14)
        Me.Lbl_sec_data_0.TabIndex = 195
        Me.Lbl_sec_data_0.Text = "Torsional properties"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(9, 158)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(48, 17)
        Me.Label23.TabIndex = 42
        Me.Label23.Text = "Grade"
        '
        'lblGrade
        '
        Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGrade.Location = New System.Drawing.Point(56, 158)
        Me.lblGrade.Name = "lblGrade"
        Me.lblGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGrade.Size = New System.Drawing.Size(55, 15)
        Me.lblGrade.TabIndex = 41
        Me.lblGrade.Text = " "
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(117, 158)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(24, 17)
        Me.Label30.TabIndex = 40
        Me.Label30.Text = "Fy"
        '
        'lbl_Fy
        '
        Me.lbl_Fy.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Fy.Location = New System.Drawing.Point(142, 158)
        Me.lbl_Fy.Name = "lbl_Fy"
        Me.lbl_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fy.Size = New System.Drawing.Size(56, 14)
        Me.lbl_Fy.TabIndex = 39
        Me.lbl_Fy.Text = " "
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.lblPhiNonstandard)
        Me.Frame1.Controls.Add(Me.Panel1)
        Me.Frame1.Controls.Add(Me.lstSteel)
        Me.Frame1.Controls.Add(Me.optUnits_1)
        Me.Frame1.Controls.Add(Me.optUnits_0)
        Me.Frame1.Controls.Add(Me.txtInput_0)
        Me.Frame1.Controls.Add(Me.txt_Lb_LTB)
        Me.Frame1.Controls.Add(Me.lstSteelGrade)
        Me.Frame1.Controls.Add(Me.txt_Fy)
        Me.Frame1.Controls.Add(Me.cmdReset)
        Me.Frame1.Controls.Add(Me._lblLine_3)
        Me.Frame1.Controls.Add(Me._lblLine_2)
        Me.Frame1.Controls.Add(Me._lblLine_1)
        Me.Frame1.Controls.Add(Me._lblLine_0)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.imgShape_0)
        Me.Frame1.Controls.Add(Me.imgShape_1)
        Me.Frame1.Controls.Add(Me.imgShape_3)
        Me.Frame1.Controls.Add(Me.imgShape_2)
        Me.Frame1.Controls.Add(Me.lblGeneral_0)
        Me.Frame1.Controls.Add(Me._lblGeneral_3)
        Me.Frame1.Controls.Add(Me._lblGeneral_4)
        Me.Frame1.Controls.Add(Me.lblGeneral_7)
        Me.Frame1.Controls.Add(Me.lblBeamLength)
        Me.Frame1.Controls.Add(Me._lblGeneral_1)
        Me.Frame1.Controls.Add(Me.lbl_Fy_set)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 27)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(217, 437)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "General data "
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkGray
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(7, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(202, 2)
        Me.Label2.TabIndex = 186
        Me.Label2.Text = "Label2"
        '
        'lblPhiNonstandard
        '
        Me.lblPhiNonstandard.BackColor = System.Drawing.Color.Yellow
        Me.lblPhiNonstandard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPhiNonstandard.Location = New System.Drawing.Point(140, 313)
        Me.lblPhiNonstandard.Name = "lblPhiNonstandard"
        Me.lblPhiNonstandard.Size = New System.Drawing.Size(68, 16)
        Me.lblPhiNonstandard.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.optDesignASD)
        Me.Panel1.Controls.Add(Me.optDesignLRFD)
        Me.Panel1.Location = New System.Drawing.Point(7, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 27)
        Me.Panel1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Design method"
        '
        'optDesignASD
        '
        Me.optDesignASD.AutoSize = True
        Me.optDesignASD.Location = New System.Drawing.Point(151, 6)
        Me.optDesignASD.Name = "optDesignASD"
        Me.optDesignASD.Size = New System.Drawing.Size(47, 17)
        Me.optDesignASD.TabIndex = 1
        Me.optDesignASD.Text = "ASD"
        Me.optDesignASD.UseVisualStyleBackColor = True
        '
        'optDesignLRFD
        '
        Me.optDesignLRFD.AutoSize = True
        Me.optDesignLRFD.Checked = True
        Me.optDesignLRFD.Location = New System.Drawing.Point(90, 6)
        Me.optDesignLRFD.Name = "optDesignLRFD"
        Me.optDesignLRFD.Size = New System.Drawing.Size(53, 17)
        Me.optDesignLRFD.TabIndex = 0
        Me.optDesignLRFD.TabStop = True
        Me.optDesignLRFD.Text = "LRFD"
        Me.optDesignLRFD.UseVisualStyleBackColor = True
        '
        'lstSteel
        '
        Me.lstSteel.BackColor = System.Drawing.SystemColors.Window
        Me.lstSteel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSteel.Location = New System.Drawing.Point(65, 113)
        Me.lstSteel.Name = "lstSteel"
        Me.lstSteel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSteel.Size = New System.Drawing.Size(70, 43)
        Me.lstSteel.TabIndex = 166
        '
        'optUnits_1
        '
        Me.optUnits_1.BackColor = System.Drawing.SystemColors.Control
        Me.optUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnits_1.Location = New System.Drawing.Point(51, 79)
        Me.optUnits_1.Name = "optUnits_1"
        Me.optUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnits_1.Size = New System.Drawing.Size(151, 16)
        Me.optUnits_1.TabIndex = 159
        Me.optUnits_1.TabStop = True
        Me.optUnits_1.Text = "SI (mm, MPa, kN, kNm)"
        Me.optUnits_1.UseVisualStyleBackColor = False
        '
        'optUnits_0
        '
        Me.optUnits_0.BackColor = System.Drawing.SystemColors.Control
        Me.optUnits_0.Checked = True
        Me.optUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnits_0.Location = New System.Drawing.Point(51, 60)
        Me.optUnits_0.Name = "optUnits_0"
        Me.optUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnits_0.Size = New System.Drawing.Size(130, 17)
        Me.optUnits_0.TabIndex = 158
        Me.optUnits_0.TabStop = True
        Me.optUnits_0.Text = "US (kips, ksi, feet)"
        Me.optUnits_0.UseVisualStyleBackColor = False
        '
        'txtInput_0
        '
        Me.txtInput_0.AcceptsReturn = True
        Me.txtInput_0.BackColor = System.Drawing.Color.White
        Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_0.Location = New System.Drawing.Point(117, 201)
        Me.txtInput_0.MaxLength = 0
        Me.txtInput_0.Name = "txtInput_0"
        Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_0.Size = New System.Drawing.Size(33, 20)
        Me.txtInput_0.TabIndex = 1
        Me.txtInput_0.Text = "txtn"
        Me.txtInput_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lstSteelGrade
        '
        Me.lstSteelGrade.BackColor = System.Drawing.Color.White
        Me.lstSteelGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSteelGrade.Location = New System.Drawing.Point(138, 113)
        Me.lstSteelGrade.Name = "lstSteelGrade"
        Me.lstSteelGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSteelGrade.Size = New System.Drawing.Size(67, 43)
        Me.lstSteelGrade.TabIndex = 0
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(168, 240)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(39, 20)
        Me.cmdReset.TabIndex = 15
        Me.cmdReset.Text = "Clear"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        '_lblLine_3
        '
        Me._lblLine_3.BackColor = System.Drawing.Color.DarkGray
        Me._lblLine_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_3.Location = New System.Drawing.Point(8, 309)
        Me._lblLine_3.Name = "_lblLine_3"
        Me._lblLine_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_3.Size = New System.Drawing.Size(202, 2)
        Me._lblLine_3.TabIndex = 170
        Me._lblLine_3.Text = "Label2"
        '
        '_lblLine_2
        '
        Me._lblLine_2.BackColor = System.Drawing.Color.DarkGray
        Me._lblLine_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_2.Location = New System.Drawing.Point(7, 235)
        Me._lblLine_2.Name = "_lblLine_2"
        Me._lblLine_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_2.Size = New System.Drawing.Size(202, 2)
        Me._lblLine_2.TabIndex = 169
        Me._lblLine_2.Text = "Label2"
        '
        '_lblLine_1
        '
        Me._lblLine_1.BackColor = System.Drawing.Color.DarkGray
        Me._lblLine_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_1.Location = New System.Drawing.Point(6, 195)
        Me._lblLine_1.Name = "_lblLine_1"
        Me._lblLine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_1.Size = New System.Drawing.Size(202, 2)
        Me._lblLine_1.TabIndex = 168
        Me._lblLine_1.Text = "Label2"
        '
        '_lblLine_0
        '
        Me._lblLine_0.BackColor = System.Drawing.Color.DarkGray
        Me._lblLine_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_0.Location = New System.Drawing.Point(6, 102)
        Me._lblLine_0.Name = "_lblLine_0"
        Me._lblLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_0.Size = New System.Drawing.Size(202, 2)
        Me._lblLine_0.TabIndex = 167
        Me._lblLine_0.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(37, 16)
        Me.Label1.TabIndex = 157
        Me.Label1.Text = "Units"
        '
        'imgShape_0
        '
        Me.imgShape_0.Image = CType(resources.GetObject("imgShape_0.Image"), System.Drawing.Image)
        Me.imgShape_0.Location = New System.Drawing.Point(132, 244)
        Me.imgShape_0.Name = "imgShape_0"
        Me.imgShape_0.Size = New System.Drawing.Size(30, 24)
        Me.imgShape_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_0.TabIndex = 182
        Me.imgShape_0.TabStop = False
        '
        'imgShape_1
        '
        Me.imgShape_1.Image = CType(resources.GetObject("imgShape_1.Image"), System.Drawing.Image)
        Me.imgShape_1.Location = New System.Drawing.Point(132, 244)
        Me.imgShape_1.Name = "imgShape_1"
        Me.imgShape_1.Size = New System.Drawing.Size(30, 24)
        Me.imgShape_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_1.TabIndex = 183
        Me.imgShape_1.TabStop = False
        '
        'imgShape_3
        '
        Me.imgShape_3.Image = CType(resources.GetObject("imgShape_3.Image"), System.Drawing.Image)
        Me.imgShape_3.Location = New System.Drawing.Point(132, 244)
        Me.imgShape_3.Name = "imgShape_3"
        Me.imgShape_3.Size = New System.Drawing.Size(30, 24)
        Me.imgShape_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_3.TabIndex = 184
        Me.imgShape_3.TabStop = False
        '
        'imgShape_2
        '
        Me.imgShape_2.Image = CType(resources.GetObject("imgShape_2.Image"), System.Drawing.Image)
        Me.imgShape_2.Location = New System.Drawing.Point(132, 244)
        Me.imgShape_2.Name = "imgShape_2"
        Me.imgShape_2.Size = New System.Drawing.Size(32, 24)
        Me.imgShape_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_2.TabIndex = 185
        Me.imgShape_2.TabStop = False
        '
        'lblGeneral_0
        '
        Me.lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_0.Location = New System.Drawing.Point(6, 122)
        Me.lblGeneral_0.Name = "lblGeneral_0"
        Me.lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_0.Size = New System.Drawing.Size(66, 17)
        Me.lblGeneral_0.TabIndex = 34
        Me.lblGeneral_0.Text = "Steel grade  "
        '
        '_lblGeneral_3
        '
        Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_3.Location = New System.Drawing.Point(6, 204)
        Me._lblGeneral_3.Name = "_lblGeneral_3"
        Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_3.Size = New System.Drawing.Size(74, 17)
        Me._lblGeneral_3.TabIndex = 33
        Me._lblGeneral_3.Text = "Moment mod:"
        '
        '_lblGeneral_4
        '
        Me._lblGeneral_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_4.Location = New System.Drawing.Point(98, 204)
        Me._lblGeneral_4.Name = "_lblGeneral_4"
        Me._lblGeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_4.Size = New System.Drawing.Size(21, 14)
        Me._lblGeneral_4.TabIndex = 32
        Me._lblGeneral_4.Text = "Cb"
        '
        'lblGeneral_7
        '
        Me.lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_7.Location = New System.Drawing.Point(9, 251)
        Me.lblGeneral_7.Name = "lblGeneral_7"
        Me.lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_7.Size = New System.Drawing.Size(120, 17)
        Me.lblGeneral_7.TabIndex = 29
        Me.lblGeneral_7.Text = "Effective lengths (mm)"
        '
        '_lblGeneral_1
        '
        Me._lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_1.Location = New System.Drawing.Point(13, 143)
        Me._lblGeneral_1.Name = "_lblGeneral_1"
        Me._lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_1.Size = New System.Drawing.Size(25, 13)
        Me._lblGeneral_1.TabIndex = 19
        Me._lblGeneral_1.Text = "OR"
        '
        'lbl_Fy_set
        '
        Me.lbl_Fy_set.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fy_set.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Fy_set.Location = New System.Drawing.Point(6, 168)
        Me.lbl_Fy_set.Name = "lbl_Fy_set"
        Me.lbl_Fy_set.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fy_set.Size = New System.Drawing.Size(137, 17)
        Me.lbl_Fy_set.TabIndex = 18
        Me.lbl_Fy_set.Text = "Specify Fy yourself  (units)"
        '
        'dlgPrint
        '
        Me.dlgPrint.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.dlgPrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.dlgPrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.dlgPrintPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.dlgPrintPreview.Enabled = True
        Me.dlgPrintPreview.Icon = CType(resources.GetObject("dlgPrintPreview.Icon"), System.Drawing.Icon)
        Me.dlgPrintPreview.Name = "PrintPreviewDialog1"
        Me.dlgPrintPreview.Visible = False
        '
        'Lbl_sec_data_11
        '
        Me.Lbl_sec_data_11.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_11.Location = New System.Drawing.Point(6, 252)
        Me.Lbl_sec_data_11.Name = "Lbl_sec_data_11"
        Me.Lbl_sec_data_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_11.Size = New System.Drawing.Size(150, 15)
        Me.Lbl_sec_data_11.TabIndex = 182
        Me.Lbl_sec_data_11.Text = "Zx"
        '
        'Lbl_sec_data_5
        '
        Me.Lbl_sec_data_5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_5.Location = New System.Drawing.Point(6, 313)
        Me.Lbl_sec_data_5.Name = "Lbl_sec_data_5"
        Me.Lbl_sec_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_5.Size = New System.Drawing.Size(99, 15)
        Me.Lbl_sec_data_5.TabIndex = 189
        Me.Lbl_sec_data_5.Text = "J"
        '
        'Lbl_sec_data_9
        '
        Me.Lbl_sec_data_9.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_9.Location = New System.Drawing.Point(6, 393)
        Me.Lbl_sec_data_9.Name = "Lbl_sec_data_9"
        Me.Lbl_sec_data_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_9.Size = New System.Drawing.Size(98, 15)
        Me.Lbl_sec_data_9.TabIndex = 190
        Me.Lbl_sec_data_9.Text = "Qf"
        '
        'Lbl_sec_data_8
        '
        Me.Lbl_sec_data_8.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_8.Location = New System.Drawing.Point(6, 373)
        Me.Lbl_sec_data_8.Name = "Lbl_sec_data_8"
        Me.Lbl_sec_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_8.Size = New System.Drawing.Size(98, 15)
        Me.Lbl_sec_data_8.TabIndex = 191
        Me.Lbl_sec_data_8.Text = "Sw1"
        '
        'Lbl_sec_data_7
        '
        Me.Lbl_sec_data_7.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_7.Location = New System.Drawing.Point(6, 353)
        Me.Lbl_sec_data_7.Name = "Lbl_sec_data_7"
        Me.Lbl_sec_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_7.Size = New System.Drawing.Size(98, 15)
        Me.Lbl_sec_data_7.TabIndex = 192
        Me.Lbl_sec_data_7.Text = "Wn0"
        '
        'Lbl_sec_data_6
        '
        Me.Lbl_sec_data_6.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_6.Location = New System.Drawing.Point(6, 333)
        Me.Lbl_sec_data_6.Name = "Lbl_sec_data_6"
        Me.Lbl_sec_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_6.Size = New System.Drawing.Size(99, 15)
        Me.Lbl_sec_data_6.TabIndex = 193
        Me.Lbl_sec_data_6.Text = "Cw"
        '
        'Lbl_sec_data_10
        '
        Me.Lbl_sec_data_10.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_10.Location = New System.Drawing.Point(6, 413)
        Me.Lbl_sec_data_10.Name = "Lbl_sec_data_10"
        Me.Lbl_sec_data_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_10.Size = New System.Drawing.Size(98, 15)
        Me.Lbl_sec_data_10.TabIndex = 194
        Me.Lbl_sec_data_10.Text = "qw"
        '
        'Lbl_sec_data_12
        '
        Me.Lbl_sec_data_12.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_12.Location = New System.Drawing.Point(6, 272)
        Me.Lbl_sec_data_12.Name = "Lbl_sec_data_12"
        Me.Lbl_sec_data_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_12.Size = New System.Drawing.Size(132, 15)
        Me.Lbl_sec_data_12.TabIndex = 199
        Me.Lbl_sec_data_12.Text = "Ix"
        '
        'lblWn2
        '
        Me.lblWn2.BackColor = System.Drawing.SystemColors.Control
        Me.lblWn2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblWn2.Location = New System.Drawing.Point(116, 353)
        Me.lblWn2.Name = "lblWn2"
        Me.lblWn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWn2.Size = New System.Drawing.Size(101, 15)
        Me.lblWn2.TabIndex = 246
        Me.lblWn2.Text = "Wn2"
        '
        'lblSw2
        '
        Me.lblSw2.BackColor = System.Drawing.SystemColors.Control
        Me.lblSw2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSw2.Location = New System.Drawing.Point(116, 373)
        Me.lblSw2.Name = "lblSw2"
        Me.lblSw2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSw2.Size = New System.Drawing.Size(101, 15)
        Me.lblSw2.TabIndex = 192
        Me.lblSw2.Text = "Sw2"
        '
        'lblSw3
        '
        Me.lblSw3.BackColor = System.Drawing.SystemColors.Control
        Me.lblSw3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSw3.Location = New System.Drawing.Point(116, 393)
        Me.lblSw3.Name = "lblSw3"
        Me.lblSw3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSw3.Size = New System.Drawing.Size(101, 15)
        Me.lblSw3.TabIndex = 247
        Me.lblSw3.Text = "Sw3"
        '
        'lblEo
        '
        Me.lblEo.BackColor = System.Drawing.SystemColors.Control
        Me.lblEo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEo.Location = New System.Drawing.Point(116, 413)
        Me.lblEo.Name = "lblEo"
        Me.lblEo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEo.Size = New System.Drawing.Size(101, 15)
        Me.lblEo.TabIndex = 248
        Me.lblEo.Text = "E0"
        '
        'fraSection
        '
        Me.fraSection.Controls.Add(Me.cmdUserSection)
        Me.fraSection.Controls.Add(Me.lblEo)
        Me.fraSection.Controls.Add(Me.cboSectionFile)
        Me.fraSection.Controls.Add(Me.lblSw3)
        Me.fraSection.Controls.Add(Me.lbl_Fy)
        Me.fraSection.Controls.Add(Me.lblSw2)
        Me.fraSection.Controls.Add(Me.Label30)
        Me.fraSection.Controls.Add(Me.lblWn2)
        Me.fraSection.Controls.Add(Me.lblGrade)
        Me.fraSection.Controls.Add(Me.cboSections)
        Me.fraSection.Controls.Add(Me.Label23)
        Me.fraSection.Controls.Add(Me.cmdShape_reverse)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_0)
        Me.fraSection.Controls.Add(Me.cmdShape_All)
        Me.fraSection.Controls.Add(Me.Label26)
        Me.fraSection.Controls.Add(Me.cmdShape_CHS)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_19)
        Me.fraSection.Controls.Add(Me.cmdShape_RHS)
        Me.fraSection.Controls.Add(Me._lblLine_4)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_12)
        Me.fraSection.Controls.Add(Me._lblLine_5)
        Me.fraSection.Controls.Add(Me.cmdShape_C)
        Me.fraSection.Controls.Add(Me.cmdDisplaySectProps)
        Me.fraSection.Controls.Add(Me.cmdShape_I)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_6)
        Me.fraSection.Controls.Add(Me.lblsection)
        Me.fraSection.Controls.Add(Me.cmdViewSection)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_1)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_10)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_11)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_7)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_5)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_4)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_2)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_8)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_9)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_3)
        Me.fraSection.Location = New System.Drawing.Point(220, 27)
        Me.fraSection.Name = "fraSection"
        Me.fraSection.Size = New System.Drawing.Size(222, 437)
        Me.fraSection.TabIndex = 1
        Me.fraSection.TabStop = False
        Me.fraSection.Text = "Section properties"
        '
        'cmdUserSection
        '
        Me.cmdUserSection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserSection.Location = New System.Drawing.Point(18, 99)
        Me.cmdUserSection.Name = "cmdUserSection"
        Me.cmdUserSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserSection.Size = New System.Drawing.Size(184, 22)
        Me.cmdUserSection.TabIndex = 249
        Me.cmdUserSection.Text = "Input section data directly"
        Me.cmdUserSection.UseVisualStyleBackColor = True
        '
        'cmdShape_reverse
        '
        Me.cmdShape_reverse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_reverse.Image = CType(resources.GetObject("cmdShape_reverse.Image"), System.Drawing.Image)
        Me.cmdShape_reverse.Location = New System.Drawing.Point(170, 42)
        Me.cmdShape_reverse.Name = "cmdShape_reverse"
        Me.cmdShape_reverse.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_reverse.TabIndex = 235
        Me.cmdShape_reverse.UseVisualStyleBackColor = True
        '
        'cmdShape_CHS
        '
        Me.cmdShape_CHS.AutoSize = True
        Me.cmdShape_CHS.Enabled = False
        Me.cmdShape_CHS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_CHS.Image = CType(resources.GetObject("cmdShape_CHS.Image"), System.Drawing.Image)
        Me.cmdShape_CHS.Location = New System.Drawing.Point(140, 42)
        Me.cmdShape_CHS.Name = "cmdShape_CHS"
        Me.cmdShape_CHS.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_CHS.TabIndex = 232
        Me.cmdShape_CHS.UseVisualStyleBackColor = True
        '
        'cmdShape_RHS
        '
        Me.cmdShape_RHS.AutoSize = True
        Me.cmdShape_RHS.Enabled = False
        Me.cmdShape_RHS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_RHS.Image = CType(resources.GetObject("cmdShape_RHS.Image"), System.Drawing.Image)
        Me.cmdShape_RHS.Location = New System.Drawing.Point(110, 42)
        Me.cmdShape_RHS.Name = "cmdShape_RHS"
        Me.cmdShape_RHS.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_RHS.TabIndex = 231
        Me.cmdShape_RHS.UseVisualStyleBackColor = True
        '
        'cmdShape_C
        '
        Me.cmdShape_C.AutoSize = True
        Me.cmdShape_C.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_C.Image = CType(resources.GetObject("cmdShape_C.Image"), System.Drawing.Image)
        Me.cmdShape_C.Location = New System.Drawing.Point(80, 42)
        Me.cmdShape_C.Name = "cmdShape_C"
        Me.cmdShape_C.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_C.TabIndex = 230
        Me.cmdShape_C.UseVisualStyleBackColor = True
        '
        'cmdShape_I
        '
        Me.cmdShape_I.AutoSize = True
        Me.cmdShape_I.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_I.Image = CType(resources.GetObject("cmdShape_I.Image"), System.Drawing.Image)
        Me.cmdShape_I.Location = New System.Drawing.Point(50, 42)
        Me.cmdShape_I.Name = "cmdShape_I"
        Me.cmdShape_I.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_I.TabIndex = 229
        Me.cmdShape_I.UseVisualStyleBackColor = True
        '
        'fraTorsionLoads
        '
        Me.fraTorsionLoads.Controls.Add(Me.lblAlphaL)
        Me.fraTorsionLoads.Controls.Add(Me.lblSelectedCase)
        Me.fraTorsionLoads.Controls.Add(Me.lblLoadCase)
        Me.fraTorsionLoads.Controls.Add(Me.picLoadcase)
        Me.fraTorsionLoads.Controls.Add(Me.lsvLoadCases)
        Me.fraTorsionLoads.Controls.Add(Me.lbl_L)
        Me.fraTorsionLoads.Controls.Add(Me.txtSpan)
        Me.fraTorsionLoads.Controls.Add(Me.txtAlphaL)
        Me.fraTorsionLoads.Controls.Add(Me.txtTorque)
        Me.fraTorsionLoads.Controls.Add(Me.lblTorque)
        Me.fraTorsionLoads.Location = New System.Drawing.Point(442, 27)
        Me.fraTorsionLoads.Name = "fraTorsionLoads"
        Me.fraTorsionLoads.Size = New System.Drawing.Size(448, 301)
        Me.fraTorsionLoads.TabIndex = 2
        Me.fraTorsionLoads.TabStop = False
        Me.fraTorsionLoads.Text = "Torsion loading. Select load case"
        '
        'lblAlphaL
        '
        Me.lblAlphaL.AutoSize = True
        Me.lblAlphaL.Location = New System.Drawing.Point(11, 272)
        Me.lblAlphaL.Name = "lblAlphaL"
        Me.lblAlphaL.Size = New System.Drawing.Size(22, 13)
        Me.lblAlphaL.TabIndex = 85
        Me.lblAlphaL.Text = "a.L"
        '
        'lblSelectedCase
        '
        Me.lblSelectedCase.AutoSize = True
        Me.lblSelectedCase.Location = New System.Drawing.Point(275, 264)
        Me.lblSelectedCase.Name = "lblSelectedCase"
        Me.lblSelectedCase.Size = New System.Drawing.Size(0, 13)
        Me.lblSelectedCase.TabIndex = 84
        '
        'lblLoadCase
        '
        Me.lblLoadCase.Location = New System.Drawing.Point(338, 252)
        Me.lblLoadCase.Name = "lblLoadCase"
        Me.lblLoadCase.Size = New System.Drawing.Size(72, 29)
        Me.lblLoadCase.TabIndex = 83
        Me.lblLoadCase.Text = "No loadcase selected"
        Me.lblLoadCase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picLoadcase
        '
        Me.picLoadcase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLoadcase.Location = New System.Drawing.Point(324, 241)
        Me.picLoadcase.Name = "picLoadcase"
        Me.picLoadcase.Size = New System.Drawing.Size(100, 55)
        Me.picLoadcase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLoadcase.TabIndex = 82
        Me.picLoadcase.TabStop = False
        '
        'lsvLoadCases
        '
        Me.lsvLoadCases.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lsvLoadCases.GridLines = True
        Me.lsvLoadCases.Location = New System.Drawing.Point(8, 20)
        Me.lsvLoadCases.Name = "lsvLoadCases"
        Me.lsvLoadCases.Size = New System.Drawing.Size(434, 215)
        Me.lsvLoadCases.TabIndex = 81
        Me.lsvLoadCases.UseCompatibleStateImageBehavior = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Load case"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Description"
        Me.ColumnHeader2.Width = 100
        '
        'lbl_L
        '
        Me.lbl_L.AutoSize = True
        Me.lbl_L.Location = New System.Drawing.Point(118, 246)
        Me.lbl_L.Name = "lbl_L"
        Me.lbl_L.Size = New System.Drawing.Size(13, 13)
        Me.lbl_L.TabIndex = 78
        Me.lbl_L.Text = "L"
        '
        'txtSpan
        '
        Me.txtSpan.Location = New System.Drawing.Point(153, 243)
        Me.txtSpan.Name = "txtSpan"
        Me.txtSpan.Size = New System.Drawing.Size(45, 20)
        Me.txtSpan.TabIndex = 1
        '
        'txtAlphaL
        '
        Me.txtAlphaL.Location = New System.Drawing.Point(57, 269)
        Me.txtAlphaL.Name = "txtAlphaL"
        Me.txtAlphaL.Size = New System.Drawing.Size(45, 20)
        Me.txtAlphaL.TabIndex = 2
        '
        'txtTorque
        '
        Me.txtTorque.Location = New System.Drawing.Point(57, 243)
        Me.txtTorque.Name = "txtTorque"
        Me.txtTorque.Size = New System.Drawing.Size(45, 20)
        Me.txtTorque.TabIndex = 0
        '
        'lblTorque
        '
        Me.lblTorque.AutoSize = True
        Me.lblTorque.Location = New System.Drawing.Point(11, 246)
        Me.lblTorque.Name = "lblTorque"
        Me.lblTorque.Size = New System.Drawing.Size(14, 13)
        Me.lblTorque.TabIndex = 71
        Me.lblTorque.Text = "T"
        '
        'btnRunCheck
        '
        Me.btnRunCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRunCheck.Location = New System.Drawing.Point(192, 227)
        Me.btnRunCheck.Name = "btnRunCheck"
        Me.btnRunCheck.Size = New System.Drawing.Size(121, 33)
        Me.btnRunCheck.TabIndex = 74
        Me.btnRunCheck.Text = "Run check"
        Me.btnRunCheck.UseVisualStyleBackColor = True
        '
        'txtCalcDetails
        '
        Me.txtCalcDetails.Location = New System.Drawing.Point(922, 37)
        Me.txtCalcDetails.Multiline = True
        Me.txtCalcDetails.Name = "txtCalcDetails"
        Me.txtCalcDetails.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCalcDetails.Size = New System.Drawing.Size(406, 369)
        Me.txtCalcDetails.TabIndex = 75
        '
        'dgvFlexPoints
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFlexPoints.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFlexPoints.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlexPoints.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFlexPoints.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFlexPoints.Location = New System.Drawing.Point(11, 60)
        Me.dgvFlexPoints.Name = "dgvFlexPoints"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFlexPoints.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvFlexPoints.Size = New System.Drawing.Size(302, 161)
        Me.dgvFlexPoints.TabIndex = 76
        '
        'Column1
        '
        Me.Column1.HeaderText = "Z"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 75
        '
        'Column2
        '
        Me.Column2.HeaderText = "Mr"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 85
        '
        'Column3
        '
        Me.Column3.HeaderText = "Vr"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 75
        '
        'btnDGVdelete
        '
        Me.btnDGVdelete.Location = New System.Drawing.Point(11, 227)
        Me.btnDGVdelete.Name = "btnDGVdelete"
        Me.btnDGVdelete.Size = New System.Drawing.Size(119, 31)
        Me.btnDGVdelete.TabIndex = 78
        Me.btnDGVdelete.Text = "Delete selected rows"
        Me.btnDGVdelete.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(11, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(346, 44)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'imgListLoadCases
        '
        Me.imgListLoadCases.ImageStream = CType(resources.GetObject("imgListLoadCases.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListLoadCases.TransparentColor = System.Drawing.Color.Transparent
        Me.imgListLoadCases.Images.SetKeyName(0, "Supports.png")
        Me.imgListLoadCases.Images.SetKeyName(1, "Case1.png")
        Me.imgListLoadCases.Images.SetKeyName(2, "Case2.png")
        Me.imgListLoadCases.Images.SetKeyName(3, "Case3.png")
        Me.imgListLoadCases.Images.SetKeyName(4, "Case4.png")
        Me.imgListLoadCases.Images.SetKeyName(5, "Case5.png")
        Me.imgListLoadCases.Images.SetKeyName(6, "Case6.png")
        Me.imgListLoadCases.Images.SetKeyName(7, "Case7.png")
        Me.imgListLoadCases.Images.SetKeyName(8, "Case8.png")
        Me.imgListLoadCases.Images.SetKeyName(9, "Case9.png")
        Me.imgListLoadCases.Images.SetKeyName(10, "Case10.png")
        '
        'dgvResults
        '
        Me.dgvResults.AllowUserToAddRows = False
        Me.dgvResults.AllowUserToDeleteRows = False
        Me.dgvResults.AllowUserToOrderColumns = True
        Me.dgvResults.AllowUserToResizeColumns = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvResults.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column5, Me.Column6, Me.Column9, Me.Column7, Me.Column8})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvResults.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvResults.Location = New System.Drawing.Point(922, 416)
        Me.dgvResults.Name = "dgvResults"
        Me.dgvResults.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvResults.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvResults.Size = New System.Drawing.Size(406, 206)
        Me.dgvResults.TabIndex = 78
        '
        'ImageList_IR
        '
        Me.ImageList_IR.ImageStream = CType(resources.GetObject("ImageList_IR.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_IR.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_IR.Images.SetKeyName(0, "IRgreen.bmp")
        Me.ImageList_IR.Images.SetKeyName(1, "IRred.bmp")
        '
        'btnRun2Danalysis
        '
        Me.btnRun2Danalysis.Location = New System.Drawing.Point(29, 53)
        Me.btnRun2Danalysis.Name = "btnRun2Danalysis"
        Me.btnRun2Danalysis.Size = New System.Drawing.Size(102, 24)
        Me.btnRun2Danalysis.TabIndex = 125
        Me.btnRun2Danalysis.Text = "Run 2D analysis"
        Me.btnRun2Danalysis.UseVisualStyleBackColor = True
        '
        'btnAnalyse2D
        '
        Me.btnAnalyse2D.Enabled = False
        Me.btnAnalyse2D.Location = New System.Drawing.Point(141, 53)
        Me.btnAnalyse2D.Name = "btnAnalyse2D"
        Me.btnAnalyse2D.Size = New System.Drawing.Size(143, 24)
        Me.btnAnalyse2D.TabIndex = 126
        Me.btnAnalyse2D.Text = "Code check the analysis"
        Me.btnAnalyse2D.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(449, 336)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(441, 290)
        Me.TabControl1.TabIndex = 128
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.btnDGVdelete)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.dgvFlexPoints)
        Me.TabPage1.Controls.Add(Me.btnRunCheck)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(433, 264)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Check points by table"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.btnHelp2D)
        Me.TabPage2.Controls.Add(Me.dgvTop10)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.btnAnalyse2D)
        Me.TabPage2.Controls.Add(Me.btnRun2Danalysis)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(433, 264)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "All points using 2D analysis"
        '
        'btnHelp2D
        '
        Me.btnHelp2D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp2D.Location = New System.Drawing.Point(290, 53)
        Me.btnHelp2D.Name = "btnHelp2D"
        Me.btnHelp2D.Size = New System.Drawing.Size(24, 24)
        Me.btnHelp2D.TabIndex = 129
        Me.btnHelp2D.Text = "?"
        Me.btnHelp2D.UseVisualStyleBackColor = True
        '
        'dgvTop10
        '
        Me.dgvTop10.AllowUserToAddRows = False
        Me.dgvTop10.AllowUserToDeleteRows = False
        Me.dgvTop10.AllowUserToOrderColumns = True
        Me.dgvTop10.AllowUserToResizeColumns = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTop10.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvTop10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTop10.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTop10.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvTop10.Location = New System.Drawing.Point(8, 82)
        Me.dgvTop10.Name = "dgvTop10"
        Me.dgvTop10.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTop10.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvTop10.Size = New System.Drawing.Size(377, 179)
        Me.dgvTop10.TabIndex = 128
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Z"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "sb+sw"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "tt+tw+tb"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "tt etc flange"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "IRmax"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(359, 40)
        Me.Label5.TabIndex = 127
        Me.Label5.Text = "This option uses the results of a 2D analysis of the beam to codecheck at each of" & _
            " the 500 node points on the beam." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The highest 10 IRs are displayed below. All 500 are d" & _
            "isplayed to the right."
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'Column4
        '
        Me.Column4.HeaderText = "Z"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "sb+sw"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.HeaderText = "tt+tw+tb"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.HeaderText = "tt etc flange"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.HeaderText = "IRmax"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.HeaderText = ""
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'frmTorsionDev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1334, 632)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.dgvResults)
        Me.Controls.Add(Me.txtCalcDetails)
        Me.Controls.Add(Me.fraTorsionLoads)
        Me.Controls.Add(Me.fraSection)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.fraMessages)
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(38, 40)
        Me.Name = "frmTorsionDev"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.fraMessages.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSection.ResumeLayout(False)
        Me.fraSection.PerformLayout()
        Me.fraTorsionLoads.ResumeLayout(False)
        Me.fraTorsionLoads.PerformLayout()
        CType(Me.picLoadcase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlexPoints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvTop10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
