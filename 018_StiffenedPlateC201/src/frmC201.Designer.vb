Partial Class frmC201
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmC201))
        Me.lstSections = New System.Windows.Forms.ListBox()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblProp1 = New System.Windows.Forms.Label()
        Me.lblPlate1 = New System.Windows.Forms.Label()
        Me.txtPlateThickness = New System.Windows.Forms.TextBox()
        Me.txtBFcentres = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPlateFy = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBF_Fy = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblError = New System.Windows.Forms.Label()
        Me.lblProp2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblProp3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblCodeOut1 = New System.Windows.Forms.Label()
        Me.lblCC4 = New System.Windows.Forms.Label()
        Me.lblCC5 = New System.Windows.Forms.Label()
        Me.lblCodeOut2 = New System.Windows.Forms.Label()
        Me.lblCodeOut3 = New System.Windows.Forms.Label()
        Me.lblCC2 = New System.Windows.Forms.Label()
        Me.lblCC3 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpContents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblM1Sd = New System.Windows.Forms.Label()
        Me.txt_Lt = New System.Windows.Forms.TextBox()
        Me.txtM1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtVshear = New System.Windows.Forms.TextBox()
        Me.dlgPrint = New System.Windows.Forms.PrintDialog()
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.lblCC1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblPassFail1 = New System.Windows.Forms.Label()
        Me.lblPassFail2 = New System.Windows.Forms.Label()
        Me.lblPassFail3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdHelpBeamAnalysis = New System.Windows.Forms.Button()
        Me.cmdBeamAnalysis = New System.Windows.Forms.Button()
        Me.cboSections = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optSS = New System.Windows.Forms.RadioButton()
        Me.optCont = New System.Windows.Forms.RadioButton()
        Me.txtLgirder = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtGammaM = New System.Windows.Forms.TextBox()
        Me.lblGammaM = New System.Windows.Forms.Label()
        Me.cmdHelp_Se = New System.Windows.Forms.Button()
        Me.txtUserSe = New System.Windows.Forms.TextBox()
        Me.chkUserBe = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_Lk = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdHelp_Lt = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSpan = New System.Windows.Forms.TextBox()
        Me.txtRatHole = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtM2 = New System.Windows.Forms.TextBox()
        Me.lblM2Sd = New System.Windows.Forms.Label()
        Me.lblSigmaY2 = New System.Windows.Forms.Label()
        Me.txtSigmaY2 = New System.Windows.Forms.TextBox()
        Me.lbl_pSd = New System.Windows.Forms.Label()
        Me.lblSigmaY1 = New System.Windows.Forms.Label()
        Me.lblSigmaX = New System.Windows.Forms.Label()
        Me.lblTau = New System.Windows.Forms.Label()
        Me.txt_tauxy = New System.Windows.Forms.TextBox()
        Me.txtSigmax = New System.Windows.Forms.TextBox()
        Me.txtSigmaY1 = New System.Windows.Forms.TextBox()
        Me.txt_pSd = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdViewSectionProps = New System.Windows.Forms.Button()
        Me.picPlot = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblPassFail8 = New System.Windows.Forms.Label()
        Me.lblCodeOut8 = New System.Windows.Forms.Label()
        Me.lblCC8 = New System.Windows.Forms.Label()
        Me.lblPassFail7 = New System.Windows.Forms.Label()
        Me.lblCodeOut7 = New System.Windows.Forms.Label()
        Me.lblCC7 = New System.Windows.Forms.Label()
        Me.lblCodeOut5 = New System.Windows.Forms.Label()
        Me.lblCodeOut4 = New System.Windows.Forms.Label()
        Me.lblPassFail6 = New System.Windows.Forms.Label()
        Me.lblPassFail5 = New System.Windows.Forms.Label()
        Me.lblPassFail4 = New System.Windows.Forms.Label()
        Me.lblCodeOut6 = New System.Windows.Forms.Label()
        Me.lblCC6 = New System.Windows.Forms.Label()
        Me.cmdViewCalcs = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.cmdClearDefinedLoads = New System.Windows.Forms.Button()
        Me.lblPo_w = New System.Windows.Forms.Label()
        Me.cmdHelp_po = New System.Windows.Forms.Button()
        Me.chkUse_po = New System.Windows.Forms.CheckBox()
        Me.lblPo = New System.Windows.Forms.Label()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.picStresses = New System.Windows.Forms.PictureBox()
        Me.picStressesImage = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picPlot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.picStresses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStressesImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstSections
        '
        Me.lstSections.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSections.FormattingEnabled = True
        Me.lstSections.Location = New System.Drawing.Point(12, 70)
        Me.lstSections.Name = "lstSections"
        Me.lstSections.Size = New System.Drawing.Size(119, 251)
        Me.lstSections.TabIndex = 100
        Me.lstSections.TabStop = False
        '
        'dlgOpen
        '
        Me.dlgOpen.FileName = "Sect_BulbFlats.dat"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Selected stiffener"
        '
        'lblProp1
        '
        Me.lblProp1.BackColor = System.Drawing.SystemColors.Control
        Me.lblProp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProp1.Location = New System.Drawing.Point(128, 20)
        Me.lblProp1.Name = "lblProp1"
        Me.lblProp1.Size = New System.Drawing.Size(103, 13)
        Me.lblProp1.TabIndex = 2
        '
        'lblPlate1
        '
        Me.lblPlate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlate1.Location = New System.Drawing.Point(147, 17)
        Me.lblPlate1.Name = "lblPlate1"
        Me.lblPlate1.Size = New System.Drawing.Size(122, 23)
        Me.lblPlate1.TabIndex = 3
        Me.lblPlate1.Text = "Plate thickness   (mm)"
        '
        'txtPlateThickness
        '
        Me.txtPlateThickness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlateThickness.Location = New System.Drawing.Point(275, 16)
        Me.txtPlateThickness.Name = "txtPlateThickness"
        Me.txtPlateThickness.Size = New System.Drawing.Size(68, 20)
        Me.txtPlateThickness.TabIndex = 0
        '
        'txtBFcentres
        '
        Me.txtBFcentres.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBFcentres.Location = New System.Drawing.Point(275, 38)
        Me.txtBFcentres.Name = "txtBFcentres"
        Me.txtBFcentres.Size = New System.Drawing.Size(68, 20)
        Me.txtBFcentres.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(147, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 23)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Stiffener centres  (mm)"
        '
        'txtPlateFy
        '
        Me.txtPlateFy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlateFy.Location = New System.Drawing.Point(275, 61)
        Me.txtPlateFy.Name = "txtPlateFy"
        Me.txtPlateFy.Size = New System.Drawing.Size(68, 20)
        Me.txtPlateFy.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(147, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 19)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Plate Fy              (MPa)"
        '
        'txtBF_Fy
        '
        Me.txtBF_Fy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBF_Fy.Location = New System.Drawing.Point(275, 84)
        Me.txtBF_Fy.Name = "txtBF_Fy"
        Me.txtBF_Fy.Size = New System.Drawing.Size(68, 20)
        Me.txtBF_Fy.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(147, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 23)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Stiffener Fy         (MPa)"
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.Color.Red
        Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.Color.White
        Me.lblError.Location = New System.Drawing.Point(370, 392)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(216, 19)
        Me.lblError.TabIndex = 11
        Me.lblError.Text = "BF Fy     (MPa)"
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProp2
        '
        Me.lblProp2.BackColor = System.Drawing.SystemColors.Control
        Me.lblProp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProp2.Location = New System.Drawing.Point(128, 43)
        Me.lblProp2.Name = "lblProp2"
        Me.lblProp2.Size = New System.Drawing.Size(75, 13)
        Me.lblProp2.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Effective plate width Se"
        '
        'lblProp3
        '
        Me.lblProp3.BackColor = System.Drawing.SystemColors.Control
        Me.lblProp3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProp3.Location = New System.Drawing.Point(128, 63)
        Me.lblProp3.Name = "lblProp3"
        Me.lblProp3.Size = New System.Drawing.Size(56, 13)
        Me.lblProp3.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Plate thickness t"
        '
        'lblCodeOut1
        '
        Me.lblCodeOut1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeOut1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeOut1.Location = New System.Drawing.Point(103, 22)
        Me.lblCodeOut1.Name = "lblCodeOut1"
        Me.lblCodeOut1.Size = New System.Drawing.Size(33, 13)
        Me.lblCodeOut1.TabIndex = 18
        '
        'lblCC4
        '
        Me.lblCC4.BackColor = System.Drawing.SystemColors.Control
        Me.lblCC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC4.Location = New System.Drawing.Point(14, 88)
        Me.lblCC4.Name = "lblCC4"
        Me.lblCC4.Size = New System.Drawing.Size(86, 13)
        Me.lblCC4.TabIndex = 19
        Me.lblCC4.Text = "4"
        '
        'lblCC5
        '
        Me.lblCC5.BackColor = System.Drawing.SystemColors.Control
        Me.lblCC5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC5.Location = New System.Drawing.Point(215, 22)
        Me.lblCC5.Name = "lblCC5"
        Me.lblCC5.Size = New System.Drawing.Size(87, 13)
        Me.lblCC5.TabIndex = 21
        Me.lblCC5.Text = "5"
        '
        'lblCodeOut2
        '
        Me.lblCodeOut2.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeOut2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeOut2.Location = New System.Drawing.Point(103, 44)
        Me.lblCodeOut2.Name = "lblCodeOut2"
        Me.lblCodeOut2.Size = New System.Drawing.Size(33, 13)
        Me.lblCodeOut2.TabIndex = 24
        '
        'lblCodeOut3
        '
        Me.lblCodeOut3.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeOut3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeOut3.Location = New System.Drawing.Point(103, 66)
        Me.lblCodeOut3.Name = "lblCodeOut3"
        Me.lblCodeOut3.Size = New System.Drawing.Size(33, 13)
        Me.lblCodeOut3.TabIndex = 26
        '
        'lblCC2
        '
        Me.lblCC2.BackColor = System.Drawing.SystemColors.Control
        Me.lblCC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC2.Location = New System.Drawing.Point(13, 44)
        Me.lblCC2.Name = "lblCC2"
        Me.lblCC2.Size = New System.Drawing.Size(87, 13)
        Me.lblCC2.TabIndex = 25
        Me.lblCC2.Text = "2"
        '
        'lblCC3
        '
        Me.lblCC3.BackColor = System.Drawing.SystemColors.Control
        Me.lblCC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC3.Location = New System.Drawing.Point(13, 66)
        Me.lblCC3.Name = "lblCC3"
        Me.lblCC3.Size = New System.Drawing.Size(87, 13)
        Me.lblCC3.TabIndex = 27
        Me.lblCC3.Text = "3"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuPrintM, Me.mnuHelpM})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1010, 24)
        Me.MenuStrip1.TabIndex = 33
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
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
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpContents, Me.mnuHelpPDF, Me.ToolStripMenuItem2, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpM.Text = "Help"
        '
        'mnuHelpContents
        '
        Me.mnuHelpContents.Image = CType(resources.GetObject("mnuHelpContents.Image"), System.Drawing.Image)
        Me.mnuHelpContents.Name = "mnuHelpContents"
        Me.mnuHelpContents.Size = New System.Drawing.Size(136, 22)
        Me.mnuHelpContents.Text = "Contents"
        '
        'mnuHelpPDF
        '
        Me.mnuHelpPDF.Image = CType(resources.GetObject("mnuHelpPDF.Image"), System.Drawing.Image)
        Me.mnuHelpPDF.Name = "mnuHelpPDF"
        Me.mnuHelpPDF.Size = New System.Drawing.Size(136, 22)
        Me.mnuHelpPDF.Text = "As a pdf file"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(133, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(136, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(147, 218)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(121, 17)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Lt            (7.5.2)  (mm) "
        '
        'lblM1Sd
        '
        Me.lblM1Sd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM1Sd.Location = New System.Drawing.Point(10, 33)
        Me.lblM1Sd.Name = "lblM1Sd"
        Me.lblM1Sd.Size = New System.Drawing.Size(101, 17)
        Me.lblM1Sd.TabIndex = 39
        Me.lblM1Sd.Text = "M1.Sd           (kNm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txt_Lt
        '
        Me.txt_Lt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Lt.Location = New System.Drawing.Point(275, 215)
        Me.txt_Lt.Name = "txt_Lt"
        Me.txt_Lt.Size = New System.Drawing.Size(68, 20)
        Me.txt_Lt.TabIndex = 6
        '
        'txtM1
        '
        Me.txtM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtM1.Location = New System.Drawing.Point(131, 30)
        Me.txtM1.Name = "txtM1"
        Me.txtM1.Size = New System.Drawing.Size(60, 20)
        Me.txtM1.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 13)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "V.Sd   (web)  (kN)"
        '
        'txtVshear
        '
        Me.txtVshear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVshear.Location = New System.Drawing.Point(131, 76)
        Me.txtVshear.Name = "txtVshear"
        Me.txtVshear.Size = New System.Drawing.Size(60, 20)
        Me.txtVshear.TabIndex = 2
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
        Me.dlgPrintPreview.Name = "dlgPrintPreview"
        Me.dlgPrintPreview.Visible = False
        '
        'lblCC1
        '
        Me.lblCC1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC1.Location = New System.Drawing.Point(14, 22)
        Me.lblCC1.Name = "lblCC1"
        Me.lblCC1.Size = New System.Drawing.Size(86, 13)
        Me.lblCC1.TabIndex = 44
        Me.lblCC1.Text = "1    "
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 13)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "Design loads (ULS)"
        '
        'lblPassFail1
        '
        Me.lblPassFail1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassFail1.ForeColor = System.Drawing.Color.White
        Me.lblPassFail1.Location = New System.Drawing.Point(143, 21)
        Me.lblPassFail1.Name = "lblPassFail1"
        Me.lblPassFail1.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail1.TabIndex = 46
        '
        'lblPassFail2
        '
        Me.lblPassFail2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassFail2.ForeColor = System.Drawing.Color.White
        Me.lblPassFail2.Location = New System.Drawing.Point(143, 43)
        Me.lblPassFail2.Name = "lblPassFail2"
        Me.lblPassFail2.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail2.TabIndex = 47
        '
        'lblPassFail3
        '
        Me.lblPassFail3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassFail3.ForeColor = System.Drawing.Color.White
        Me.lblPassFail3.Location = New System.Drawing.Point(143, 65)
        Me.lblPassFail3.Name = "lblPassFail3"
        Me.lblPassFail3.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail3.TabIndex = 49
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdHelpBeamAnalysis)
        Me.GroupBox1.Controls.Add(Me.cmdBeamAnalysis)
        Me.GroupBox1.Controls.Add(Me.cboSections)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.txtLgirder)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtGammaM)
        Me.GroupBox1.Controls.Add(Me.lstSections)
        Me.GroupBox1.Controls.Add(Me.lblGammaM)
        Me.GroupBox1.Controls.Add(Me.cmdHelp_Se)
        Me.GroupBox1.Controls.Add(Me.txtUserSe)
        Me.GroupBox1.Controls.Add(Me.chkUserBe)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txt_Lk)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmdHelp_Lt)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtSpan)
        Me.GroupBox1.Controls.Add(Me.txtRatHole)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblPlate1)
        Me.GroupBox1.Controls.Add(Me.txtPlateThickness)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtBFcentres)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtPlateFy)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtBF_Fy)
        Me.GroupBox1.Controls.Add(Me.txt_Lt)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(357, 375)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Input data "
        '
        'cmdHelpBeamAnalysis
        '
        Me.cmdHelpBeamAnalysis.Location = New System.Drawing.Point(12, 332)
        Me.cmdHelpBeamAnalysis.Name = "cmdHelpBeamAnalysis"
        Me.cmdHelpBeamAnalysis.Size = New System.Drawing.Size(21, 23)
        Me.cmdHelpBeamAnalysis.TabIndex = 104
        Me.cmdHelpBeamAnalysis.Text = "?"
        Me.cmdHelpBeamAnalysis.UseVisualStyleBackColor = True
        '
        'cmdBeamAnalysis
        '
        Me.cmdBeamAnalysis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBeamAnalysis.Location = New System.Drawing.Point(41, 332)
        Me.cmdBeamAnalysis.Name = "cmdBeamAnalysis"
        Me.cmdBeamAnalysis.Size = New System.Drawing.Size(90, 23)
        Me.cmdBeamAnalysis.TabIndex = 57
        Me.cmdBeamAnalysis.TabStop = False
        Me.cmdBeamAnalysis.Text = "Beam analysis"
        Me.cmdBeamAnalysis.UseVisualStyleBackColor = True
        '
        'cboSections
        '
        Me.cboSections.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSections.FormattingEnabled = True
        Me.cboSections.Location = New System.Drawing.Point(11, 49)
        Me.cboSections.Name = "cboSections"
        Me.cboSections.Size = New System.Drawing.Size(120, 21)
        Me.cboSections.TabIndex = 103
        Me.cboSections.TabStop = False
        Me.cboSections.Text = "Bulb flats-Metric"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optSS)
        Me.Panel1.Controls.Add(Me.optCont)
        Me.Panel1.Location = New System.Drawing.Point(207, 135)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(144, 38)
        Me.Panel1.TabIndex = 102
        '
        'optSS
        '
        Me.optSS.AutoSize = True
        Me.optSS.Checked = True
        Me.optSS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSS.Location = New System.Drawing.Point(30, 3)
        Me.optSS.Name = "optSS"
        Me.optSS.Size = New System.Drawing.Size(80, 17)
        Me.optSS.TabIndex = 5
        Me.optSS.TabStop = True
        Me.optSS.Text = "Single span"
        Me.optSS.UseVisualStyleBackColor = True
        '
        'optCont
        '
        Me.optCont.AutoSize = True
        Me.optCont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCont.Location = New System.Drawing.Point(30, 20)
        Me.optCont.Name = "optCont"
        Me.optCont.Size = New System.Drawing.Size(109, 17)
        Me.optCont.TabIndex = 6
        Me.optCont.Text = "Continuous spans"
        Me.optCont.UseVisualStyleBackColor = True
        '
        'txtLgirder
        '
        Me.txtLgirder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLgirder.Location = New System.Drawing.Point(274, 186)
        Me.txtLgirder.Name = "txtLgirder"
        Me.txtLgirder.Size = New System.Drawing.Size(68, 20)
        Me.txtLgirder.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(147, 189)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(119, 17)
        Me.Label13.TabIndex = 101
        Me.Label13.Text = "L girder    (3.2)    (mm)"
        '
        'txtGammaM
        '
        Me.txtGammaM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGammaM.Location = New System.Drawing.Point(92, 24)
        Me.txtGammaM.Name = "txtGammaM"
        Me.txtGammaM.Size = New System.Drawing.Size(39, 20)
        Me.txtGammaM.TabIndex = 75
        Me.txtGammaM.TabStop = False
        Me.txtGammaM.Text = "1.15"
        '
        'lblGammaM
        '
        Me.lblGammaM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGammaM.Location = New System.Drawing.Point(16, 27)
        Me.lblGammaM.Name = "lblGammaM"
        Me.lblGammaM.Size = New System.Drawing.Size(72, 15)
        Me.lblGammaM.TabIndex = 74
        Me.lblGammaM.Text = "gM"
        '
        'cmdHelp_Se
        '
        Me.cmdHelp_Se.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp_Se.Location = New System.Drawing.Point(150, 340)
        Me.cmdHelp_Se.Name = "cmdHelp_Se"
        Me.cmdHelp_Se.Size = New System.Drawing.Size(21, 21)
        Me.cmdHelp_Se.TabIndex = 73
        Me.cmdHelp_Se.TabStop = False
        Me.cmdHelp_Se.Text = "?"
        Me.cmdHelp_Se.UseVisualStyleBackColor = True
        '
        'txtUserSe
        '
        Me.txtUserSe.Enabled = False
        Me.txtUserSe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserSe.Location = New System.Drawing.Point(275, 341)
        Me.txtUserSe.Name = "txtUserSe"
        Me.txtUserSe.Size = New System.Drawing.Size(67, 20)
        Me.txtUserSe.TabIndex = 9
        '
        'chkUserBe
        '
        Me.chkUserBe.AutoSize = True
        Me.chkUserBe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserBe.Location = New System.Drawing.Point(186, 343)
        Me.chkUserBe.Name = "chkUserBe"
        Me.chkUserBe.Size = New System.Drawing.Size(84, 17)
        Me.chkUserBe.TabIndex = 71
        Me.chkUserBe.TabStop = False
        Me.chkUserBe.Text = "Use Se as :-"
        Me.chkUserBe.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(147, 139)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 17)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "Span type:-"
        '
        'txt_Lk
        '
        Me.txt_Lk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Lk.Location = New System.Drawing.Point(275, 271)
        Me.txt_Lk.Name = "txt_Lk"
        Me.txt_Lk.Size = New System.Drawing.Size(68, 20)
        Me.txt_Lk.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(147, 274)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 17)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Lk           (7.74)   (mm) "
        '
        'cmdHelp_Lt
        '
        Me.cmdHelp_Lt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp_Lt.Location = New System.Drawing.Point(150, 233)
        Me.cmdHelp_Lt.Name = "cmdHelp_Lt"
        Me.cmdHelp_Lt.Size = New System.Drawing.Size(21, 21)
        Me.cmdHelp_Lt.TabIndex = 54
        Me.cmdHelp_Lt.TabStop = False
        Me.cmdHelp_Lt.Text = "?"
        Me.cmdHelp_Lt.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(177, 238)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(136, 13)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "(flange compression length)"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(147, 110)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 17)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "Stiffener span     (mm)"
        '
        'txtSpan
        '
        Me.txtSpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpan.Location = New System.Drawing.Point(275, 107)
        Me.txtSpan.Name = "txtSpan"
        Me.txtSpan.Size = New System.Drawing.Size(68, 20)
        Me.txtSpan.TabIndex = 4
        '
        'txtRatHole
        '
        Me.txtRatHole.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRatHole.Location = New System.Drawing.Point(275, 307)
        Me.txtRatHole.Name = "txtRatHole"
        Me.txtRatHole.Size = New System.Drawing.Size(67, 20)
        Me.txtRatHole.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(147, 310)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 13)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Web shear loss  (mm)"
        '
        'txtM2
        '
        Me.txtM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtM2.Location = New System.Drawing.Point(131, 53)
        Me.txtM2.Name = "txtM2"
        Me.txtM2.Size = New System.Drawing.Size(60, 20)
        Me.txtM2.TabIndex = 1
        '
        'lblM2Sd
        '
        Me.lblM2Sd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM2Sd.Location = New System.Drawing.Point(10, 56)
        Me.lblM2Sd.Name = "lblM2Sd"
        Me.lblM2Sd.Size = New System.Drawing.Size(101, 17)
        Me.lblM2Sd.TabIndex = 75
        Me.lblM2Sd.Text = "M2.Sd           (kNm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblSigmaY2
        '
        Me.lblSigmaY2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigmaY2.Location = New System.Drawing.Point(9, 105)
        Me.lblSigmaY2.Name = "lblSigmaY2"
        Me.lblSigmaY2.Size = New System.Drawing.Size(116, 13)
        Me.lblSigmaY2.TabIndex = 67
        Me.lblSigmaY2.Text = "SigmaY2"
        '
        'txtSigmaY2
        '
        Me.txtSigmaY2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSigmaY2.Location = New System.Drawing.Point(132, 102)
        Me.txtSigmaY2.Name = "txtSigmaY2"
        Me.txtSigmaY2.Size = New System.Drawing.Size(60, 20)
        Me.txtSigmaY2.TabIndex = 3
        '
        'lbl_pSd
        '
        Me.lbl_pSd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pSd.Location = New System.Drawing.Point(11, 128)
        Me.lbl_pSd.Name = "lbl_pSd"
        Me.lbl_pSd.Size = New System.Drawing.Size(101, 13)
        Me.lbl_pSd.TabIndex = 65
        Me.lbl_pSd.Text = "p.Sd              (kPa)"
        '
        'lblSigmaY1
        '
        Me.lblSigmaY1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigmaY1.Location = New System.Drawing.Point(9, 81)
        Me.lblSigmaY1.Name = "lblSigmaY1"
        Me.lblSigmaY1.Size = New System.Drawing.Size(117, 13)
        Me.lblSigmaY1.TabIndex = 64
        Me.lblSigmaY1.Text = "SigmaY1"
        '
        'lblSigmaX
        '
        Me.lblSigmaX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigmaX.Location = New System.Drawing.Point(9, 59)
        Me.lblSigmaX.Name = "lblSigmaX"
        Me.lblSigmaX.Size = New System.Drawing.Size(115, 13)
        Me.lblSigmaX.TabIndex = 63
        Me.lblSigmaX.Text = "sigmaX"
        '
        'lblTau
        '
        Me.lblTau.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTau.Location = New System.Drawing.Point(9, 37)
        Me.lblTau.Name = "lblTau"
        Me.lblTau.Size = New System.Drawing.Size(99, 17)
        Me.lblTau.TabIndex = 62
        Me.lblTau.Text = "tau"
        '
        'txt_tauxy
        '
        Me.txt_tauxy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tauxy.Location = New System.Drawing.Point(132, 34)
        Me.txt_tauxy.Name = "txt_tauxy"
        Me.txt_tauxy.Size = New System.Drawing.Size(60, 20)
        Me.txt_tauxy.TabIndex = 0
        '
        'txtSigmax
        '
        Me.txtSigmax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSigmax.Location = New System.Drawing.Point(132, 56)
        Me.txtSigmax.Name = "txtSigmax"
        Me.txtSigmax.Size = New System.Drawing.Size(60, 20)
        Me.txtSigmax.TabIndex = 1
        '
        'txtSigmaY1
        '
        Me.txtSigmaY1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSigmaY1.Location = New System.Drawing.Point(132, 78)
        Me.txtSigmaY1.Name = "txtSigmaY1"
        Me.txtSigmaY1.Size = New System.Drawing.Size(60, 20)
        Me.txtSigmaY1.TabIndex = 2
        '
        'txt_pSd
        '
        Me.txt_pSd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_pSd.Location = New System.Drawing.Point(132, 125)
        Me.txt_pSd.Name = "txt_pSd"
        Me.txt_pSd.Size = New System.Drawing.Size(60, 20)
        Me.txt_pSd.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.cmdViewSectionProps)
        Me.GroupBox2.Controls.Add(Me.picPlot)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.lblProp1)
        Me.GroupBox2.Controls.Add(Me.lblProp2)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lblProp3)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(601, 36)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(377, 87)
        Me.GroupBox2.TabIndex = 51
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Properties "
        '
        'cmdViewSectionProps
        '
        Me.cmdViewSectionProps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewSectionProps.Location = New System.Drawing.Point(301, 16)
        Me.cmdViewSectionProps.Name = "cmdViewSectionProps"
        Me.cmdViewSectionProps.Size = New System.Drawing.Size(70, 57)
        Me.cmdViewSectionProps.TabIndex = 54
        Me.cmdViewSectionProps.Text = "View section properties"
        Me.cmdViewSectionProps.UseVisualStyleBackColor = True
        '
        'picPlot
        '
        Me.picPlot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPlot.Location = New System.Drawing.Point(237, 16)
        Me.picPlot.Name = "picPlot"
        Me.picPlot.Size = New System.Drawing.Size(60, 57)
        Me.picPlot.TabIndex = 53
        Me.picPlot.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.lblPassFail8)
        Me.GroupBox3.Controls.Add(Me.lblCodeOut8)
        Me.GroupBox3.Controls.Add(Me.lblCC8)
        Me.GroupBox3.Controls.Add(Me.lblPassFail7)
        Me.GroupBox3.Controls.Add(Me.lblCodeOut7)
        Me.GroupBox3.Controls.Add(Me.lblCC7)
        Me.GroupBox3.Controls.Add(Me.lblCodeOut5)
        Me.GroupBox3.Controls.Add(Me.lblCodeOut4)
        Me.GroupBox3.Controls.Add(Me.lblPassFail6)
        Me.GroupBox3.Controls.Add(Me.lblPassFail5)
        Me.GroupBox3.Controls.Add(Me.lblPassFail4)
        Me.GroupBox3.Controls.Add(Me.lblCodeOut6)
        Me.GroupBox3.Controls.Add(Me.lblCC6)
        Me.GroupBox3.Controls.Add(Me.lblCodeOut2)
        Me.GroupBox3.Controls.Add(Me.lblCodeOut1)
        Me.GroupBox3.Controls.Add(Me.lblPassFail3)
        Me.GroupBox3.Controls.Add(Me.lblCC4)
        Me.GroupBox3.Controls.Add(Me.lblPassFail2)
        Me.GroupBox3.Controls.Add(Me.lblPassFail1)
        Me.GroupBox3.Controls.Add(Me.lblCC5)
        Me.GroupBox3.Controls.Add(Me.lblCC1)
        Me.GroupBox3.Controls.Add(Me.lblCC2)
        Me.GroupBox3.Controls.Add(Me.lblCodeOut3)
        Me.GroupBox3.Controls.Add(Me.lblCC3)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(602, 302)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(377, 109)
        Me.GroupBox3.TabIndex = 52
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Verification"
        '
        'lblPassFail8
        '
        Me.lblPassFail8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassFail8.ForeColor = System.Drawing.Color.White
        Me.lblPassFail8.Location = New System.Drawing.Point(345, 86)
        Me.lblPassFail8.Name = "lblPassFail8"
        Me.lblPassFail8.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail8.TabIndex = 62
        '
        'lblCodeOut8
        '
        Me.lblCodeOut8.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeOut8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeOut8.Location = New System.Drawing.Point(306, 88)
        Me.lblCodeOut8.Name = "lblCodeOut8"
        Me.lblCodeOut8.Size = New System.Drawing.Size(33, 13)
        Me.lblCodeOut8.TabIndex = 61
        '
        'lblCC8
        '
        Me.lblCC8.BackColor = System.Drawing.SystemColors.Control
        Me.lblCC8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC8.Location = New System.Drawing.Point(215, 88)
        Me.lblCC8.Name = "lblCC8"
        Me.lblCC8.Size = New System.Drawing.Size(87, 13)
        Me.lblCC8.TabIndex = 60
        Me.lblCC8.Text = "8"
        '
        'lblPassFail7
        '
        Me.lblPassFail7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassFail7.ForeColor = System.Drawing.Color.White
        Me.lblPassFail7.Location = New System.Drawing.Point(345, 65)
        Me.lblPassFail7.Name = "lblPassFail7"
        Me.lblPassFail7.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail7.TabIndex = 59
        '
        'lblCodeOut7
        '
        Me.lblCodeOut7.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeOut7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeOut7.Location = New System.Drawing.Point(306, 66)
        Me.lblCodeOut7.Name = "lblCodeOut7"
        Me.lblCodeOut7.Size = New System.Drawing.Size(33, 13)
        Me.lblCodeOut7.TabIndex = 58
        '
        'lblCC7
        '
        Me.lblCC7.BackColor = System.Drawing.SystemColors.Control
        Me.lblCC7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC7.Location = New System.Drawing.Point(215, 66)
        Me.lblCC7.Name = "lblCC7"
        Me.lblCC7.Size = New System.Drawing.Size(87, 13)
        Me.lblCC7.TabIndex = 57
        Me.lblCC7.Text = "7"
        '
        'lblCodeOut5
        '
        Me.lblCodeOut5.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeOut5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeOut5.Location = New System.Drawing.Point(306, 22)
        Me.lblCodeOut5.Name = "lblCodeOut5"
        Me.lblCodeOut5.Size = New System.Drawing.Size(33, 13)
        Me.lblCodeOut5.TabIndex = 52
        '
        'lblCodeOut4
        '
        Me.lblCodeOut4.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeOut4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeOut4.Location = New System.Drawing.Point(103, 88)
        Me.lblCodeOut4.Name = "lblCodeOut4"
        Me.lblCodeOut4.Size = New System.Drawing.Size(33, 13)
        Me.lblCodeOut4.TabIndex = 51
        '
        'lblPassFail6
        '
        Me.lblPassFail6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassFail6.ForeColor = System.Drawing.Color.White
        Me.lblPassFail6.Location = New System.Drawing.Point(345, 43)
        Me.lblPassFail6.Name = "lblPassFail6"
        Me.lblPassFail6.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail6.TabIndex = 56
        '
        'lblPassFail5
        '
        Me.lblPassFail5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassFail5.ForeColor = System.Drawing.Color.White
        Me.lblPassFail5.Location = New System.Drawing.Point(345, 21)
        Me.lblPassFail5.Name = "lblPassFail5"
        Me.lblPassFail5.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail5.TabIndex = 55
        '
        'lblPassFail4
        '
        Me.lblPassFail4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassFail4.ForeColor = System.Drawing.Color.White
        Me.lblPassFail4.Location = New System.Drawing.Point(143, 87)
        Me.lblPassFail4.Name = "lblPassFail4"
        Me.lblPassFail4.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail4.TabIndex = 54
        '
        'lblCodeOut6
        '
        Me.lblCodeOut6.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeOut6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeOut6.Location = New System.Drawing.Point(306, 44)
        Me.lblCodeOut6.Name = "lblCodeOut6"
        Me.lblCodeOut6.Size = New System.Drawing.Size(33, 13)
        Me.lblCodeOut6.TabIndex = 53
        '
        'lblCC6
        '
        Me.lblCC6.BackColor = System.Drawing.SystemColors.Control
        Me.lblCC6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC6.Location = New System.Drawing.Point(215, 44)
        Me.lblCC6.Name = "lblCC6"
        Me.lblCC6.Size = New System.Drawing.Size(87, 13)
        Me.lblCC6.TabIndex = 50
        Me.lblCC6.Text = "6"
        '
        'cmdViewCalcs
        '
        Me.cmdViewCalcs.Location = New System.Drawing.Point(371, 338)
        Me.cmdViewCalcs.Name = "cmdViewCalcs"
        Me.cmdViewCalcs.Size = New System.Drawing.Size(216, 23)
        Me.cmdViewCalcs.TabIndex = 53
        Me.cmdViewCalcs.Text = "View calculations"
        Me.cmdViewCalcs.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox7.Controls.Add(Me.txt_tauxy)
        Me.GroupBox7.Controls.Add(Me.lblSigmaY1)
        Me.GroupBox7.Controls.Add(Me.lblSigmaX)
        Me.GroupBox7.Controls.Add(Me.lbl_pSd)
        Me.GroupBox7.Controls.Add(Me.lblTau)
        Me.GroupBox7.Controls.Add(Me.txtSigmaY2)
        Me.GroupBox7.Controls.Add(Me.lblSigmaY2)
        Me.GroupBox7.Controls.Add(Me.txtSigmax)
        Me.GroupBox7.Controls.Add(Me.txtSigmaY1)
        Me.GroupBox7.Controls.Add(Me.txt_pSd)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(370, 36)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(216, 152)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Pressure loads "
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cmdClearDefinedLoads)
        Me.GroupBox8.Controls.Add(Me.lblPo_w)
        Me.GroupBox8.Controls.Add(Me.cmdHelp_po)
        Me.GroupBox8.Controls.Add(Me.chkUse_po)
        Me.GroupBox8.Controls.Add(Me.lblPo)
        Me.GroupBox8.Controls.Add(Me.txtVshear)
        Me.GroupBox8.Controls.Add(Me.txtM1)
        Me.GroupBox8.Controls.Add(Me.txtM2)
        Me.GroupBox8.Controls.Add(Me.lblM1Sd)
        Me.GroupBox8.Controls.Add(Me.lblM2Sd)
        Me.GroupBox8.Controls.Add(Me.Label8)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(371, 192)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(215, 140)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Defined loads"
        '
        'cmdClearDefinedLoads
        '
        Me.cmdClearDefinedLoads.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearDefinedLoads.Location = New System.Drawing.Point(126, 9)
        Me.cmdClearDefinedLoads.Name = "cmdClearDefinedLoads"
        Me.cmdClearDefinedLoads.Size = New System.Drawing.Size(66, 19)
        Me.cmdClearDefinedLoads.TabIndex = 80
        Me.cmdClearDefinedLoads.Text = "clear loads"
        Me.cmdClearDefinedLoads.UseVisualStyleBackColor = True
        '
        'lblPo_w
        '
        Me.lblPo_w.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPo_w.Location = New System.Drawing.Point(39, 121)
        Me.lblPo_w.Name = "lblPo_w"
        Me.lblPo_w.Size = New System.Drawing.Size(169, 18)
        Me.lblPo_w.TabIndex = 79
        Me.lblPo_w.Text = "w = 0.00 kN/m"
        '
        'cmdHelp_po
        '
        Me.cmdHelp_po.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp_po.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp_po.Location = New System.Drawing.Point(11, 99)
        Me.cmdHelp_po.Name = "cmdHelp_po"
        Me.cmdHelp_po.Size = New System.Drawing.Size(21, 21)
        Me.cmdHelp_po.TabIndex = 78
        Me.cmdHelp_po.Text = "?"
        Me.cmdHelp_po.UseVisualStyleBackColor = False
        '
        'chkUse_po
        '
        Me.chkUse_po.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse_po.Location = New System.Drawing.Point(9, 121)
        Me.chkUse_po.Name = "chkUse_po"
        Me.chkUse_po.Size = New System.Drawing.Size(29, 17)
        Me.chkUse_po.TabIndex = 77
        Me.chkUse_po.Text = "Increase M1, M2 to account for p0"
        Me.chkUse_po.UseVisualStyleBackColor = True
        Me.chkUse_po.Visible = False
        '
        'lblPo
        '
        Me.lblPo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPo.Location = New System.Drawing.Point(39, 103)
        Me.lblPo.Name = "lblPo"
        Me.lblPo.Size = New System.Drawing.Size(169, 18)
        Me.lblPo.TabIndex = 76
        Me.lblPo.Text = "p0   (7.8) kPa"
        '
        'lblWarning
        '
        Me.lblWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWarning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWarning.Location = New System.Drawing.Point(370, 367)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(215, 19)
        Me.lblWarning.TabIndex = 54
        Me.lblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWarning.Visible = False
        '
        'picStresses
        '
        Me.picStresses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picStresses.Image = CType(resources.GetObject("picStresses.Image"), System.Drawing.Image)
        Me.picStresses.Location = New System.Drawing.Point(603, 138)
        Me.picStresses.Name = "picStresses"
        Me.picStresses.Size = New System.Drawing.Size(376, 145)
        Me.picStresses.TabIndex = 55
        Me.picStresses.TabStop = False
        '
        'picStressesImage
        '
        Me.picStressesImage.Image = CType(resources.GetObject("picStressesImage.Image"), System.Drawing.Image)
        Me.picStressesImage.Location = New System.Drawing.Point(610, 144)
        Me.picStressesImage.Name = "picStressesImage"
        Me.picStressesImage.Size = New System.Drawing.Size(362, 91)
        Me.picStressesImage.TabIndex = 56
        Me.picStressesImage.TabStop = False
        Me.picStressesImage.Visible = False
        '
        'frmC201
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1010, 425)
        Me.Controls.Add(Me.picStresses)
        Me.Controls.Add(Me.picStressesImage)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.cmdViewCalcs)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lblError)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmC201"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picPlot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.picStresses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStressesImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
