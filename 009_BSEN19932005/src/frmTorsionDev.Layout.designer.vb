Partial Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTorsionDev))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_Fy = New System.Windows.Forms.TextBox()
        Me.txtInput_Cmz = New System.Windows.Forms.TextBox()
        Me.txtInput_1 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtInput_11 = New System.Windows.Forms.TextBox()
        Me.txtInput_12 = New System.Windows.Forms.TextBox()
        Me.txtLb_LTB = New System.Windows.Forms.TextBox()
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
        Me.lbl_LstWarnings = New System.Windows.Forms.Label()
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
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblGrade = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lbl_Fy = New System.Windows.Forms.Label()
        Me.dlgPrint = New System.Windows.Forms.PrintDialog()
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.Lbl_sec_data_11 = New System.Windows.Forms.Label()
        Me.fraSection = New System.Windows.Forms.GroupBox()
        Me.lbl_sec_data_12 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_5 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_17 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_16 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_9 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_8 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_7 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_6 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_0 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_15 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_14 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_13 = New System.Windows.Forms.Label()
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
        Me.Column1 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.Column2 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.Column3 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.btnDGVdelete = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.imgListLoadCases = New System.Windows.Forms.ImageList(Me.components)
        Me.dgvResults = New System.Windows.Forms.DataGridView()
        Me.Column4 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.Column5 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.Column6 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.Column9 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.Column7 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.Column8 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.RedGreen = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.ImageList_IR = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdRun2Danalysis = New System.Windows.Forms.Button()
        Me.cmdAnalyse2D = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnViewCalcDetails = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnHelp2D = New System.Windows.Forms.Button()
        Me.dgvTop10 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.DataGridViewTextBoxColumn2 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.DataGridViewTextBoxColumn3 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.DataGridViewTextBoxColumn4 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.DataGridViewTextBoxColumn5 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.DataGridViewTextBoxColumn6 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.Column10 = CType(New System.Windows.Forms.DataGridViewTextBoxColumn(), System.Windows.Forms.DataGridViewTextBoxColumn)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.lbl_Fy_set = New System.Windows.Forms.Label()
        Me._lblGeneral_1 = New System.Windows.Forms.Label()
        Me.lblGeneral_0 = New System.Windows.Forms.Label()
        Me._lblLine_1 = New System.Windows.Forms.Label()
        Me._lblLine_3 = New System.Windows.Forms.Label()
        Me.lstSteelGrade = New System.Windows.Forms.ListBox()
        Me._lblGeneral_6 = New System.Windows.Forms.Label()
        Me._lblGeneral_5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._lblGeneral_16 = New System.Windows.Forms.Label()
        Me._lblGeneral_17 = New System.Windows.Forms.Label()
        Me.cmdBetaFactors = New System.Windows.Forms.Button()
        Me.cmdSN003 = New System.Windows.Forms.Button()
        Me.txtInput_13 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.imgShape_0 = New System.Windows.Forms.PictureBox()
        Me._lblGeneral_8 = New System.Windows.Forms.Label()
        Me.lblLb_LTB = New System.Windows.Forms.Label()
        Me.imgShape_1 = New System.Windows.Forms.PictureBox()
        Me.imgShape_3 = New System.Windows.Forms.PictureBox()
        Me.imgShape_2 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cmdHelpChannels = New System.Windows.Forms.Button()
        Me.lblChannelSections = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdHelpB3 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.MainMenu1.SuspendLayout()
        Me.fraMessages.SuspendLayout()
        Me.fraSection.SuspendLayout()
        Me.fraTorsionLoads.SuspendLayout()
        CType(Me.picLoadcase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFlexPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvTop10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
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
        Me.txt_Fy.Location = New System.Drawing.Point(137, 75)
        Me.txt_Fy.MaxLength = 0
        Me.txt_Fy.Name = "txt_Fy"
        Me.txt_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Fy.Size = New System.Drawing.Size(66, 20)
        Me.txt_Fy.TabIndex = 17
        Me.txt_Fy.Text = " "
        Me.ToolTip1.SetToolTip(Me.txt_Fy, " To use a specific value of Fy, click on the input box then enter Fy """)
        '
        'txtInput_Cmz
        '
        Me.txtInput_Cmz.AcceptsReturn = True
        Me.txtInput_Cmz.BackColor = System.Drawing.Color.White
        Me.txtInput_Cmz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_Cmz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_Cmz.Location = New System.Drawing.Point(37, 256)
        Me.txtInput_Cmz.MaxLength = 0
        Me.txtInput_Cmz.Name = "txtInput_Cmz"
        Me.txtInput_Cmz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_Cmz.Size = New System.Drawing.Size(34, 20)
        Me.txtInput_Cmz.TabIndex = 188
        Me.txtInput_Cmz.Text = "Cmz"
        Me.ToolTip1.SetToolTip(Me.txtInput_Cmz, " Equivalent uniform moment factor Mz-z, for kzz")
        '
        'txtInput_1
        '
        Me.txtInput_1.AcceptsReturn = True
        Me.txtInput_1.BackColor = System.Drawing.Color.White
        Me.txtInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_1.Location = New System.Drawing.Point(77, 346)
        Me.txtInput_1.MaxLength = 0
        Me.txtInput_1.Name = "txtInput_1"
        Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_1.Size = New System.Drawing.Size(34, 20)
        Me.txtInput_1.TabIndex = 187
        Me.txtInput_1.Text = "Cmy"
        Me.ToolTip1.SetToolTip(Me.txtInput_1, " Equivalent uniform moment factor My-y, for kyy")
        Me.txtInput_1.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(139, 377)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(34, 20)
        Me.TextBox1.TabIndex = 186
        Me.TextBox1.Text = "CmLT"
        Me.ToolTip1.SetToolTip(Me.TextBox1, " Equivalent uniform moment factor LTB, for kzy")
        Me.TextBox1.Visible = False
        '
        'txtInput_11
        '
        Me.txtInput_11.AcceptsReturn = True
        Me.txtInput_11.BackColor = System.Drawing.Color.White
        Me.txtInput_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_11.Location = New System.Drawing.Point(37, 230)
        Me.txtInput_11.MaxLength = 0
        Me.txtInput_11.Name = "txtInput_11"
        Me.txtInput_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_11.Size = New System.Drawing.Size(34, 20)
        Me.txtInput_11.TabIndex = 194
        Me.txtInput_11.Text = "C1"
        Me.ToolTip1.SetToolTip(Me.txtInput_11, "C1 for Mcr, SN003a")
        '
        'txtInput_12
        '
        Me.txtInput_12.AcceptsReturn = True
        Me.txtInput_12.BackColor = System.Drawing.Color.White
        Me.txtInput_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_12.Location = New System.Drawing.Point(105, 230)
        Me.txtInput_12.MaxLength = 0
        Me.txtInput_12.Name = "txtInput_12"
        Me.txtInput_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_12.Size = New System.Drawing.Size(34, 20)
        Me.txtInput_12.TabIndex = 195
        Me.txtInput_12.Text = "C2"
        Me.ToolTip1.SetToolTip(Me.txtInput_12, "C2 for Mcr. SN003a. In Toolkit set C2 as +ve for destabilising load, zero for loa" & _
        "d at shear centre, -ve for stabilising load")
        '
        'txtLb_LTB
        '
        Me.txtLb_LTB.AcceptsReturn = True
        Me.txtLb_LTB.BackColor = System.Drawing.Color.White
        Me.txtLb_LTB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLb_LTB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLb_LTB.Location = New System.Drawing.Point(139, 157)
        Me.txtLb_LTB.MaxLength = 0
        Me.txtLb_LTB.Name = "txtLb_LTB"
        Me.txtLb_LTB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLb_LTB.Size = New System.Drawing.Size(67, 20)
        Me.txtLb_LTB.TabIndex = 201
        Me.txtLb_LTB.Text = " "
        Me.ToolTip1.SetToolTip(Me.txtLb_LTB, " Effective buckling length of compression flange =k(Table 6.6) * distance betw" & _
        "een points of lateral restraint ")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuFactors, Me.mnuprintM, Me.mnu_calc, Me.mnuConvert, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1333, 24)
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
        Me.fraMessages.Controls.Add(Me.lbl_LstWarnings)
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
        'lbl_LstWarnings
        '
        Me.lbl_LstWarnings.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_LstWarnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_LstWarnings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_LstWarnings.Location = New System.Drawing.Point(2, 36)
        Me.lbl_LstWarnings.Name = "lbl_LstWarnings"
        Me.lbl_LstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_LstWarnings.Size = New System.Drawing.Size(202, 19)
        Me.lbl_LstWarnings.TabIndex = 127
        Me.lbl_LstWarnings.Text = "Warnings"
        Me.lbl_LstWarnings.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_LstWarnings.Visible = False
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
        Me.lblsection.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.Lbl_sec_data_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_1.Location = New System.Drawing.Point(6, 214)
        Me.Lbl_sec_data_1.Name = "Lbl_sec_data_1"
        Me.Lbl_sec_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_1.Size = New System.Drawing.Size(90, 14)
        Me.Lbl_sec_data_1.TabIndex = 188
        Me.Lbl_sec_data_1.Text = "D"
        '
        'Lbl_sec_data_2
        '
        Me.Lbl_sec_data_2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_2.Location = New System.Drawing.Point(113, 214)
        Me.Lbl_sec_data_2.Name = "Lbl_sec_data_2"
        Me.Lbl_sec_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_2.Size = New System.Drawing.Size(90, 14)
        Me.Lbl_sec_data_2.TabIndex = 187
        Me.Lbl_sec_data_2.Text = "B1"
        '
        'Lbl_sec_data_3
        '
        Me.Lbl_sec_data_3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_3.Location = New System.Drawing.Point(6, 232)
        Me.Lbl_sec_data_3.Name = "Lbl_sec_data_3"
        Me.Lbl_sec_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_3.Size = New System.Drawing.Size(90, 14)
        Me.Lbl_sec_data_3.TabIndex = 186
        Me.Lbl_sec_data_3.Text = "Tf1"
        '
        'Lbl_sec_data_4
        '
        Me.Lbl_sec_data_4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_4.Location = New System.Drawing.Point(113, 232)
        Me.Lbl_sec_data_4.Name = "Lbl_sec_data_4"
        Me.Lbl_sec_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_4.Size = New System.Drawing.Size(90, 14)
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
        Me.cmdDisplaySectProps.Cursor = System.Windows.Forms.Cursors.Default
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
        Me._lblLine_5.Cursor = System.Windows.Forms.Cursors.Default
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
        Me._lblLine_4.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.Lbl_sec_data_19.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(9, 140)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(48, 16)
        Me.Label26.TabIndex = 44
        Me.Label26.Text = "Section"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(9, 158)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(48, 15)
        Me.Label23.TabIndex = 42
        Me.Label23.Text = "Grade"
        '
        'lblGrade
        '
        Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrade.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(117, 158)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(24, 16)
        Me.Label30.TabIndex = 40
        Me.Label30.Text = "Fy"
        '
        'lbl_Fy
        '
        Me.lbl_Fy.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Fy.Location = New System.Drawing.Point(142, 158)
        Me.lbl_Fy.Name = "lbl_Fy"
        Me.lbl_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fy.Size = New System.Drawing.Size(56, 14)
        Me.lbl_Fy.TabIndex = 39
        Me.lbl_Fy.Text = " "
        '
        'dlgPrint
        '
        Me.dlgPrint.UseEXDialog = True
        '
        'dlgPrintPreview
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
        Me.Lbl_sec_data_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_11.Location = New System.Drawing.Point(44, 339)
        Me.Lbl_sec_data_11.Name = "Lbl_sec_data_11"
        Me.Lbl_sec_data_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_11.Size = New System.Drawing.Size(67, 14)
        Me.Lbl_sec_data_11.TabIndex = 182
        Me.Lbl_sec_data_11.Text = "Zx"
        '
        'fraSection
        '
        Me.fraSection.BackColor = System.Drawing.SystemColors.Control
        Me.fraSection.Controls.Add(Me.lbl_sec_data_12)
        Me.fraSection.Controls.Add(Me.lbl_sec_data_5)
        Me.fraSection.Controls.Add(Me.lbl_sec_data_17)
        Me.fraSection.Controls.Add(Me.lbl_sec_data_16)
        Me.fraSection.Controls.Add(Me.lbl_sec_data_9)
        Me.fraSection.Controls.Add(Me.lbl_sec_data_8)
        Me.fraSection.Controls.Add(Me.lbl_sec_data_7)
        Me.fraSection.Controls.Add(Me.lbl_sec_data_6)
        Me.fraSection.Controls.Add(Me.lbl_sec_data_0)
        Me.fraSection.Controls.Add(Me.lbl_sec_data_15)
        Me.fraSection.Controls.Add(Me.lbl_sec_data_14)
        Me.fraSection.Controls.Add(Me.lbl_sec_data_13)
        Me.fraSection.Controls.Add(Me.cmdUserSection)
        Me.fraSection.Controls.Add(Me.cboSectionFile)
        Me.fraSection.Controls.Add(Me.lbl_Fy)
        Me.fraSection.Controls.Add(Me.Label30)
        Me.fraSection.Controls.Add(Me.lblGrade)
        Me.fraSection.Controls.Add(Me.cboSections)
        Me.fraSection.Controls.Add(Me.Label23)
        Me.fraSection.Controls.Add(Me.cmdShape_reverse)
        Me.fraSection.Controls.Add(Me.cmdShape_All)
        Me.fraSection.Controls.Add(Me.Label26)
        Me.fraSection.Controls.Add(Me.cmdShape_CHS)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_19)
        Me.fraSection.Controls.Add(Me.cmdShape_RHS)
        Me.fraSection.Controls.Add(Me._lblLine_4)
        Me.fraSection.Controls.Add(Me._lblLine_5)
        Me.fraSection.Controls.Add(Me.cmdShape_C)
        Me.fraSection.Controls.Add(Me.cmdDisplaySectProps)
        Me.fraSection.Controls.Add(Me.cmdShape_I)
        Me.fraSection.Controls.Add(Me.lblsection)
        Me.fraSection.Controls.Add(Me.cmdViewSection)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_1)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_11)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_4)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_2)
        Me.fraSection.Controls.Add(Me.Lbl_sec_data_3)
        Me.fraSection.Location = New System.Drawing.Point(220, 27)
        Me.fraSection.Name = "fraSection"
        Me.fraSection.Size = New System.Drawing.Size(222, 408)
        Me.fraSection.TabIndex = 1
        Me.fraSection.TabStop = False
        Me.fraSection.Text = "Section properties"
        '
        'lbl_sec_data_12
        '
        Me.lbl_sec_data_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_12.Location = New System.Drawing.Point(117, 340)
        Me.lbl_sec_data_12.Name = "lbl_sec_data_12"
        Me.lbl_sec_data_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_12.Size = New System.Drawing.Size(90, 14)
        Me.lbl_sec_data_12.TabIndex = 263
        Me.lbl_sec_data_12.Text = "Zy"
        '
        'lbl_sec_data_5
        '
        Me.lbl_sec_data_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_5.Location = New System.Drawing.Point(6, 250)
        Me.lbl_sec_data_5.Name = "lbl_sec_data_5"
        Me.lbl_sec_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_5.Size = New System.Drawing.Size(114, 14)
        Me.lbl_sec_data_5.TabIndex = 262
        Me.lbl_sec_data_5.Text = "area"
        '
        'lbl_sec_data_17
        '
        Me.lbl_sec_data_17.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_17.Location = New System.Drawing.Point(6, 357)
        Me.lbl_sec_data_17.Name = "lbl_sec_data_17"
        Me.lbl_sec_data_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_17.Size = New System.Drawing.Size(32, 14)
        Me.lbl_sec_data_17.TabIndex = 261
        Me.lbl_sec_data_17.Text = "Sy"
        '
        'lbl_sec_data_16
        '
        Me.lbl_sec_data_16.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_16.Location = New System.Drawing.Point(6, 339)
        Me.lbl_sec_data_16.Name = "lbl_sec_data_16"
        Me.lbl_sec_data_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_16.Size = New System.Drawing.Size(32, 14)
        Me.lbl_sec_data_16.TabIndex = 260
        Me.lbl_sec_data_16.Text = "Sy"
        '
        'lbl_sec_data_9
        '
        Me.lbl_sec_data_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_9.Location = New System.Drawing.Point(113, 295)
        Me.lbl_sec_data_9.Name = "lbl_sec_data_9"
        Me.lbl_sec_data_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_9.Size = New System.Drawing.Size(97, 14)
        Me.lbl_sec_data_9.TabIndex = 259
        Me.lbl_sec_data_9.Text = "ry"
        '
        'lbl_sec_data_8
        '
        Me.lbl_sec_data_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_8.Location = New System.Drawing.Point(6, 295)
        Me.lbl_sec_data_8.Name = "lbl_sec_data_8"
        Me.lbl_sec_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_8.Size = New System.Drawing.Size(104, 14)
        Me.lbl_sec_data_8.TabIndex = 258
        Me.lbl_sec_data_8.Text = "rx"
        '
        'lbl_sec_data_7
        '
        Me.lbl_sec_data_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_7.Location = New System.Drawing.Point(113, 277)
        Me.lbl_sec_data_7.Name = "lbl_sec_data_7"
        Me.lbl_sec_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_7.Size = New System.Drawing.Size(90, 14)
        Me.lbl_sec_data_7.TabIndex = 257
        Me.lbl_sec_data_7.Text = "Iy"
        '
        'lbl_sec_data_6
        '
        Me.lbl_sec_data_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_6.Location = New System.Drawing.Point(6, 277)
        Me.lbl_sec_data_6.Name = "lbl_sec_data_6"
        Me.lbl_sec_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_6.Size = New System.Drawing.Size(90, 14)
        Me.lbl_sec_data_6.TabIndex = 256
        Me.lbl_sec_data_6.Text = "Ix"
        '
        'lbl_sec_data_0
        '
        Me.lbl_sec_data_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_0.Location = New System.Drawing.Point(6, 324)
        Me.lbl_sec_data_0.Name = "lbl_sec_data_0"
        Me.lbl_sec_data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_0.Size = New System.Drawing.Size(164, 14)
        Me.lbl_sec_data_0.TabIndex = 255
        Me.lbl_sec_data_0.Text = "Moduli         y-y                  z-z"
        '
        'lbl_sec_data_15
        '
        Me.lbl_sec_data_15.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_15.Location = New System.Drawing.Point(117, 357)
        Me.lbl_sec_data_15.Name = "lbl_sec_data_15"
        Me.lbl_sec_data_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_15.Size = New System.Drawing.Size(90, 14)
        Me.lbl_sec_data_15.TabIndex = 254
        Me.lbl_sec_data_15.Text = "Sy"
        '
        'lbl_sec_data_14
        '
        Me.lbl_sec_data_14.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_14.Location = New System.Drawing.Point(44, 357)
        Me.lbl_sec_data_14.Name = "lbl_sec_data_14"
        Me.lbl_sec_data_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_14.Size = New System.Drawing.Size(67, 14)
        Me.lbl_sec_data_14.TabIndex = 253
        Me.lbl_sec_data_14.Text = "Sx"
        '
        'lbl_sec_data_13
        '
        Me.lbl_sec_data_13.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_13.Location = New System.Drawing.Point(6, 377)
        Me.lbl_sec_data_13.Name = "lbl_sec_data_13"
        Me.lbl_sec_data_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_13.Size = New System.Drawing.Size(192, 14)
        Me.lbl_sec_data_13.TabIndex = 250
        Me.lbl_sec_data_13.Text = "weight"
        '
        'cmdUserSection
        '
        Me.cmdUserSection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserSection.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.fraTorsionLoads.Size = New System.Drawing.Size(457, 301)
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
        Me.lblSelectedCase.Location = New System.Drawing.Point(232, 263)
        Me.lblSelectedCase.Name = "lblSelectedCase"
        Me.lblSelectedCase.Size = New System.Drawing.Size(0, 13)
        Me.lblSelectedCase.TabIndex = 84
        '
        'lblLoadCase
        '
        Me.lblLoadCase.Location = New System.Drawing.Point(298, 252)
        Me.lblLoadCase.Name = "lblLoadCase"
        Me.lblLoadCase.Size = New System.Drawing.Size(72, 29)
        Me.lblLoadCase.TabIndex = 83
        Me.lblLoadCase.Text = "No loadcase selected"
        Me.lblLoadCase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picLoadcase
        '
        Me.picLoadcase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLoadcase.Location = New System.Drawing.Point(282, 240)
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
        Me.lsvLoadCases.Size = New System.Drawing.Size(433, 215)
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
        Me.txtSpan.Location = New System.Drawing.Point(155, 243)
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
        Me.btnRunCheck.Location = New System.Drawing.Point(224, 227)
        Me.btnRunCheck.Name = "btnRunCheck"
        Me.btnRunCheck.Size = New System.Drawing.Size(121, 33)
        Me.btnRunCheck.TabIndex = 74
        Me.btnRunCheck.Text = "Run check"
        Me.btnRunCheck.UseVisualStyleBackColor = True
        '
        'txtCalcDetails
        '
        Me.txtCalcDetails.Location = New System.Drawing.Point(905, 36)
        Me.txtCalcDetails.Multiline = True
        Me.txtCalcDetails.Name = "txtCalcDetails"
        Me.txtCalcDetails.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCalcDetails.Size = New System.Drawing.Size(419, 369)
        Me.txtCalcDetails.TabIndex = 75
        '
        'dgvFlexPoints
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFlexPoints.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvFlexPoints.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlexPoints.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFlexPoints.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvFlexPoints.Location = New System.Drawing.Point(11, 60)
        Me.dgvFlexPoints.Name = "dgvFlexPoints"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFlexPoints.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFlexPoints.Size = New System.Drawing.Size(334, 161)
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
        Me.Column2.Width = 90
        '
        'Column3
        '
        Me.Column3.HeaderText = "Vr"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 85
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvResults.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column5, Me.Column6, Me.Column9, Me.Column7, Me.Column8, Me.RedGreen})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvResults.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvResults.Location = New System.Drawing.Point(905, 416)
        Me.dgvResults.Name = "dgvResults"
        Me.dgvResults.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvResults.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvResults.Size = New System.Drawing.Size(419, 206)
        Me.dgvResults.TabIndex = 78
        '
        'Column4
        '
        Me.Column4.HeaderText = "x"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "My.Ed"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.HeaderText = "Mz.Ed"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.HeaderText = "Mw.Ed"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.HeaderText = "V.Ed"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.HeaderText = "IRmax"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'RedGreen
        '
        Me.RedGreen.HeaderText = ""
        Me.RedGreen.Name = "RedGreen"
        Me.RedGreen.ReadOnly = True
        '
        'ImageList_IR
        '
        Me.ImageList_IR.ImageStream = CType(resources.GetObject("ImageList_IR.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_IR.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_IR.Images.SetKeyName(0, "IRgreen.bmp")
        Me.ImageList_IR.Images.SetKeyName(1, "IRred.bmp")
        '
        'cmdRun2Danalysis
        '
        Me.cmdRun2Danalysis.Location = New System.Drawing.Point(29, 53)
        Me.cmdRun2Danalysis.Name = "cmdRun2Danalysis"
        Me.cmdRun2Danalysis.Size = New System.Drawing.Size(102, 24)
        Me.cmdRun2Danalysis.TabIndex = 125
        Me.cmdRun2Danalysis.Text = "Run 2D analysis"
        Me.cmdRun2Danalysis.UseVisualStyleBackColor = True
        '
        'cmdAnalyse2D
        '
        Me.cmdAnalyse2D.Enabled = False
        Me.cmdAnalyse2D.Location = New System.Drawing.Point(176, 53)
        Me.cmdAnalyse2D.Name = "cmdAnalyse2D"
        Me.cmdAnalyse2D.Size = New System.Drawing.Size(143, 24)
        Me.cmdAnalyse2D.TabIndex = 126
        Me.cmdAnalyse2D.Text = "Code check the analysis"
        Me.cmdAnalyse2D.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(449, 336)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(450, 290)
        Me.TabControl1.TabIndex = 128
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.btnViewCalcDetails)
        Me.TabPage1.Controls.Add(Me.btnDGVdelete)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.dgvFlexPoints)
        Me.TabPage1.Controls.Add(Me.btnRunCheck)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(442, 264)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Check points by table"
        '
        'btnViewCalcDetails
        '
        Me.btnViewCalcDetails.Enabled = False
        Me.btnViewCalcDetails.Location = New System.Drawing.Point(348, 60)
        Me.btnViewCalcDetails.Name = "btnViewCalcDetails"
        Me.btnViewCalcDetails.Size = New System.Drawing.Size(91, 73)
        Me.btnViewCalcDetails.TabIndex = 79
        Me.btnViewCalcDetails.Text = "View the point calculation details"
        Me.btnViewCalcDetails.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.btnHelp2D)
        Me.TabPage2.Controls.Add(Me.dgvTop10)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.cmdAnalyse2D)
        Me.TabPage2.Controls.Add(Me.cmdRun2Danalysis)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(442, 264)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "All points using 2D analysis"
        '
        'btnHelp2D
        '
        Me.btnHelp2D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp2D.Location = New System.Drawing.Point(383, 53)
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
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTop10.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvTop10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTop10.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.Column10})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTop10.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvTop10.Location = New System.Drawing.Point(8, 82)
        Me.dgvTop10.Name = "dgvTop10"
        Me.dgvTop10.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTop10.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTop10.Size = New System.Drawing.Size(431, 179)
        Me.dgvTop10.TabIndex = 128
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "x"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "My.Ed"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Mz.Ed"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Mw.Ed"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "V.Ed"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "IRmax"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.HeaderText = "Flag"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(399, 40)
        Me.Label5.TabIndex = 127
        Me.Label5.Text = "This option uses the results of a 2D analysis of the beam to codecheck at each of " & _
            "the 500 node points on the beam." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The highest 10 IRs" & _
            " are displayed below. All 500 are displayed to the right."
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'lbl_Fy_set
        '
        Me.lbl_Fy_set.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fy_set.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Fy_set.Location = New System.Drawing.Point(6, 76)
        Me.lbl_Fy_set.Name = "lbl_Fy_set"
        Me.lbl_Fy_set.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fy_set.Size = New System.Drawing.Size(137, 17)
        Me.lbl_Fy_set.TabIndex = 18
        Me.lbl_Fy_set.Text = "Specify Fy yourself  (units)"
        '
        '_lblGeneral_1
        '
        Me._lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_1.Location = New System.Drawing.Point(13, 51)
        Me._lblGeneral_1.Name = "_lblGeneral_1"
        Me._lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_1.Size = New System.Drawing.Size(25, 13)
        Me._lblGeneral_1.TabIndex = 19
        Me._lblGeneral_1.Text = "OR"
        '
        'lblGeneral_0
        '
        Me.lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_0.Location = New System.Drawing.Point(6, 30)
        Me.lblGeneral_0.Name = "lblGeneral_0"
        Me.lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_0.Size = New System.Drawing.Size(126, 17)
        Me.lblGeneral_0.TabIndex = 34
        Me.lblGeneral_0.Text = "Steel grade  [EN 10025 ]"
        '
        '_lblLine_1
        '
        Me._lblLine_1.BackColor = System.Drawing.Color.DarkGray
        Me._lblLine_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_1.Location = New System.Drawing.Point(6, 103)
        Me._lblLine_1.Name = "_lblLine_1"
        Me._lblLine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_1.Size = New System.Drawing.Size(202, 2)
        Me._lblLine_1.TabIndex = 168
        Me._lblLine_1.Text = "Label2"
        '
        '_lblLine_3
        '
        Me._lblLine_3.BackColor = System.Drawing.Color.DarkGray
        Me._lblLine_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_3.Location = New System.Drawing.Point(8, 195)
        Me._lblLine_3.Name = "_lblLine_3"
        Me._lblLine_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_3.Size = New System.Drawing.Size(202, 2)
        Me._lblLine_3.TabIndex = 170
        Me._lblLine_3.Text = "Label2"
        '
        'lstSteelGrade
        '
        Me.lstSteelGrade.BackColor = System.Drawing.Color.White
        Me.lstSteelGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSteelGrade.Location = New System.Drawing.Point(138, 21)
        Me.lstSteelGrade.Name = "lstSteelGrade"
        Me.lstSteelGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSteelGrade.Size = New System.Drawing.Size(67, 43)
        Me.lstSteelGrade.TabIndex = 0
        '
        '_lblGeneral_6
        '
        Me._lblGeneral_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_6.Location = New System.Drawing.Point(8, 260)
        Me._lblGeneral_6.Name = "_lblGeneral_6"
        Me._lblGeneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_6.Size = New System.Drawing.Size(28, 13)
        Me._lblGeneral_6.TabIndex = 189
        Me._lblGeneral_6.Text = "Cmz"
        '
        '_lblGeneral_5
        '
        Me._lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_5.Location = New System.Drawing.Point(48, 350)
        Me._lblGeneral_5.Name = "_lblGeneral_5"
        Me._lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_5.Size = New System.Drawing.Size(28, 14)
        Me._lblGeneral_5.TabIndex = 190
        Me._lblGeneral_5.Text = "Cmy"
        Me._lblGeneral_5.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(103, 381)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(36, 14)
        Me.Label3.TabIndex = 191
        Me.Label3.Text = "CmLT"
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(6, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(95, 14)
        Me.Label2.TabIndex = 192
        Me.Label2.Text = "Moment modifiers :"
        '
        '_lblGeneral_16
        '
        Me._lblGeneral_16.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_16.Location = New System.Drawing.Point(15, 233)
        Me._lblGeneral_16.Name = "_lblGeneral_16"
        Me._lblGeneral_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_16.Size = New System.Drawing.Size(26, 14)
        Me._lblGeneral_16.TabIndex = 196
        Me._lblGeneral_16.Text = "C1"
        '
        '_lblGeneral_17
        '
        Me._lblGeneral_17.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_17.Location = New System.Drawing.Point(81, 233)
        Me._lblGeneral_17.Name = "_lblGeneral_17"
        Me._lblGeneral_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_17.Size = New System.Drawing.Size(21, 14)
        Me._lblGeneral_17.TabIndex = 197
        Me._lblGeneral_17.Text = "C2"
        '
        'cmdBetaFactors
        '
        Me.cmdBetaFactors.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBetaFactors.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBetaFactors.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBetaFactors.Location = New System.Drawing.Point(11, 346)
        Me.cmdBetaFactors.Name = "cmdBetaFactors"
        Me.cmdBetaFactors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBetaFactors.Size = New System.Drawing.Size(38, 20)
        Me.cmdBetaFactors.TabIndex = 193
        Me.cmdBetaFactors.Text = " Cm"
        Me.cmdBetaFactors.UseVisualStyleBackColor = True
        Me.cmdBetaFactors.Visible = False
        '
        'cmdSN003
        '
        Me.cmdSN003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSN003.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSN003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSN003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSN003.Location = New System.Drawing.Point(145, 229)
        Me.cmdSN003.Name = "cmdSN003"
        Me.cmdSN003.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSN003.Size = New System.Drawing.Size(22, 22)
        Me.cmdSN003.TabIndex = 198
        Me.cmdSN003.Text = "? "
        Me.cmdSN003.UseVisualStyleBackColor = True
        '
        'txtInput_13
        '
        Me.txtInput_13.Location = New System.Drawing.Point(42, 377)
        Me.txtInput_13.Name = "txtInput_13"
        Me.txtInput_13.Size = New System.Drawing.Size(34, 20)
        Me.txtInput_13.TabIndex = 199
        Me.txtInput_13.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 380)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 13)
        Me.Label1.TabIndex = 200
        Me.Label1.Text = "kc"
        Me.Label1.Visible = False
        '
        'imgShape_0
        '
        Me.imgShape_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_0.Image = CType(resources.GetObject("imgShape_0.Image"), System.Drawing.Image)
        Me.imgShape_0.Location = New System.Drawing.Point(131, 121)
        Me.imgShape_0.Name = "imgShape_0"
        Me.imgShape_0.Size = New System.Drawing.Size(26, 26)
        Me.imgShape_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_0.TabIndex = 212
        Me.imgShape_0.TabStop = False
        '
        '_lblGeneral_8
        '
        Me._lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_8.Location = New System.Drawing.Point(8, 154)
        Me._lblGeneral_8.Name = "_lblGeneral_8"
        Me._lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_8.Size = New System.Drawing.Size(171, 29)
        Me._lblGeneral_8.TabIndex = 207
        Me._lblGeneral_8.Text = " Lateral torsional buckling                                        Lcr.LTB"
        '
        'lblLb_LTB
        '
        Me.lblLb_LTB.BackColor = System.Drawing.SystemColors.Control
        Me.lblLb_LTB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLb_LTB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLb_LTB.Location = New System.Drawing.Point(6, 131)
        Me.lblLb_LTB.Name = "lblLb_LTB"
        Me.lblLb_LTB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLb_LTB.Size = New System.Drawing.Size(119, 17)
        Me.lblLb_LTB.TabIndex = 208
        Me.lblLb_LTB.Text = "Effective lengths  (mm)"
        '
        'imgShape_1
        '
        Me.imgShape_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_1.Image = CType(resources.GetObject("imgShape_1.Image"), System.Drawing.Image)
        Me.imgShape_1.Location = New System.Drawing.Point(131, 121)
        Me.imgShape_1.Name = "imgShape_1"
        Me.imgShape_1.Size = New System.Drawing.Size(26, 26)
        Me.imgShape_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_1.TabIndex = 211
        Me.imgShape_1.TabStop = False
        '
        'imgShape_3
        '
        Me.imgShape_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_3.Image = CType(resources.GetObject("imgShape_3.Image"), System.Drawing.Image)
        Me.imgShape_3.Location = New System.Drawing.Point(131, 121)
        Me.imgShape_3.Name = "imgShape_3"
        Me.imgShape_3.Size = New System.Drawing.Size(26, 26)
        Me.imgShape_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_3.TabIndex = 210
        Me.imgShape_3.TabStop = False
        '
        'imgShape_2
        '
        Me.imgShape_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_2.Image = CType(resources.GetObject("imgShape_2.Image"), System.Drawing.Image)
        Me.imgShape_2.Location = New System.Drawing.Point(131, 122)
        Me.imgShape_2.Name = "imgShape_2"
        Me.imgShape_2.Size = New System.Drawing.Size(26, 26)
        Me.imgShape_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_2.TabIndex = 209
        Me.imgShape_2.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(166, 128)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(42, 22)
        Me.Button1.TabIndex = 204
        Me.Button1.Text = "Clear"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdHelpChannels)
        Me.Frame1.Controls.Add(Me.lblChannelSections)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.cmdHelpB3)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.txtLb_LTB)
        Me.Frame1.Controls.Add(Me.Button1)
        Me.Frame1.Controls.Add(Me.imgShape_2)
        Me.Frame1.Controls.Add(Me.imgShape_3)
        Me.Frame1.Controls.Add(Me.lblLb_LTB)
        Me.Frame1.Controls.Add(Me._lblGeneral_8)
        Me.Frame1.Controls.Add(Me.imgShape_1)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.txtInput_13)
        Me.Frame1.Controls.Add(Me.cmdSN003)
        Me.Frame1.Controls.Add(Me.txtInput_12)
        Me.Frame1.Controls.Add(Me.imgShape_0)
        Me.Frame1.Controls.Add(Me.txtInput_11)
        Me.Frame1.Controls.Add(Me.cmdBetaFactors)
        Me.Frame1.Controls.Add(Me.TextBox1)
        Me.Frame1.Controls.Add(Me.txtInput_1)
        Me.Frame1.Controls.Add(Me.txtInput_Cmz)
        Me.Frame1.Controls.Add(Me._lblGeneral_17)
        Me.Frame1.Controls.Add(Me._lblGeneral_16)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me._lblGeneral_5)
        Me.Frame1.Controls.Add(Me._lblGeneral_6)
        Me.Frame1.Controls.Add(Me.lstSteelGrade)
        Me.Frame1.Controls.Add(Me.txt_Fy)
        Me.Frame1.Controls.Add(Me._lblLine_3)
        Me.Frame1.Controls.Add(Me._lblLine_1)
        Me.Frame1.Controls.Add(Me.lblGeneral_0)
        Me.Frame1.Controls.Add(Me._lblGeneral_1)
        Me.Frame1.Controls.Add(Me.lbl_Fy_set)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 27)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(217, 408)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "General data "
        '
        'cmdHelpChannels
        '
        Me.cmdHelpChannels.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelpChannels.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelpChannels.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelpChannels.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelpChannels.Location = New System.Drawing.Point(145, 279)
        Me.cmdHelpChannels.Name = "cmdHelpChannels"
        Me.cmdHelpChannels.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelpChannels.Size = New System.Drawing.Size(22, 22)
        Me.cmdHelpChannels.TabIndex = 218
        Me.cmdHelpChannels.Text = "? "
        Me.cmdHelpChannels.UseVisualStyleBackColor = True
        '
        'lblChannelSections
        '
        Me.lblChannelSections.Location = New System.Drawing.Point(7, 279)
        Me.lblChannelSections.Name = "lblChannelSections"
        Me.lblChannelSections.Size = New System.Drawing.Size(136, 22)
        Me.lblChannelSections.TabIndex = 217
        Me.lblChannelSections.Text = "Channel sections"
        Me.lblChannelSections.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(79, 259)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 215
        Me.Label7.Text = "(Table B.3)"
        '
        'cmdHelpB3
        '
        Me.cmdHelpB3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelpB3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelpB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelpB3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelpB3.Location = New System.Drawing.Point(145, 254)
        Me.cmdHelpB3.Name = "cmdHelpB3"
        Me.cmdHelpB3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelpB3.Size = New System.Drawing.Size(22, 22)
        Me.cmdHelpB3.TabIndex = 214
        Me.cmdHelpB3.Text = "? "
        Me.cmdHelpB3.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.DarkGray
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 312)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(202, 2)
        Me.Label6.TabIndex = 213
        Me.Label6.Text = "Label2"
        '
        'frmTorsionDev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1333, 632)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.dgvResults)
        Me.Controls.Add(Me.txtCalcDetails)
        Me.Controls.Add(Me.fraTorsionLoads)
        Me.Controls.Add(Me.fraSection)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.fraMessages)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(38, 40)
        Me.Name = "frmTorsionDev"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.fraMessages.ResumeLayout(False)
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
        CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
