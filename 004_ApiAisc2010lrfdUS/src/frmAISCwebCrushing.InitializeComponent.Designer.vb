Partial Friend Class frmAISCwebCrushing
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAISCwebCrushing))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblPhiNonstandard = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnufile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintOutput = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSetFactors = New System.Windows.Forms.ToolStripMenuItem
        Me.fraPhiOmega = New System.Windows.Forms.GroupBox
        Me.cmdReset = New System.Windows.Forms.Button
        Me.cmdApply = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.txtOmega_5 = New System.Windows.Forms.TextBox
        Me.txtPhi_5 = New System.Windows.Forms.TextBox
        Me.txtOmega_4 = New System.Windows.Forms.TextBox
        Me.txtPhi_4 = New System.Windows.Forms.TextBox
        Me.txtOmega_3 = New System.Windows.Forms.TextBox
        Me.txtPhi_3 = New System.Windows.Forms.TextBox
        Me.txtOmega_2 = New System.Windows.Forms.TextBox
        Me.txtPhi_2 = New System.Windows.Forms.TextBox
        Me.txtOmega_1 = New System.Windows.Forms.TextBox
        Me.txtPhi_1 = New System.Windows.Forms.TextBox
        Me.lblErrorFactors = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblOmega = New System.Windows.Forms.Label
        Me.lblPhi = New System.Windows.Forms.Label
        Me.txtOut = New System.Windows.Forms.TextBox
        Me.txtMua_WSB = New System.Windows.Forms.TextBox
        Me.txtUnbracedL = New System.Windows.Forms.TextBox
        Me.fra4_ = New System.Windows.Forms.GroupBox
        Me.chkWSBrestrained = New System.Windows.Forms.CheckBox
        Me.chkWSB = New System.Windows.Forms.CheckBox
        Me.lblWSBnote = New System.Windows.Forms.Label
        Me.lblPassFail_WSB = New System.Windows.Forms.Label
        Me.lblIR_WSB = New System.Windows.Forms.Label
        Me.lblWSB2 = New System.Windows.Forms.Label
        Me.lblWSB1 = New System.Windows.Forms.Label
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.opt360 = New System.Windows.Forms.RadioButton
        Me.opt1989 = New System.Windows.Forms.RadioButton
        Me.txtFBForce = New System.Windows.Forms.TextBox
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.optUnitsSI = New System.Windows.Forms.RadioButton
        Me.optUnitsUS = New System.Windows.Forms.RadioButton
        Me.txtDistanceK = New System.Windows.Forms.TextBox
        Me.txtBearingN = New System.Windows.Forms.TextBox
        Me.Combo_sect = New System.Windows.Forms.ComboBox
        Me.lstSections = New System.Windows.Forms.ListBox
        Me.fra5_ = New System.Windows.Forms.GroupBox
        Me.chkCBWend = New System.Windows.Forms.CheckBox
        Me.chkCBW = New System.Windows.Forms.CheckBox
        Me.lblIR_CBW = New System.Windows.Forms.Label
        Me.lblPassFail_CBW = New System.Windows.Forms.Label
        Me.lblCompressionBuckling2 = New System.Windows.Forms.Label
        Me.lblCompressionBuckling1 = New System.Windows.Forms.Label
        Me.fra3_ = New System.Windows.Forms.GroupBox
        Me.chkWCend = New System.Windows.Forms.CheckBox
        Me.chkWC = New System.Windows.Forms.CheckBox
        Me.lblIR_WC = New System.Windows.Forms.Label
        Me.lblPassFail_WC = New System.Windows.Forms.Label
        Me.lblWebCrippling2 = New System.Windows.Forms.Label
        Me.lblWebCrippling1 = New System.Windows.Forms.Label
        Me.fra2_ = New System.Windows.Forms.GroupBox
        Me.chkLWYend = New System.Windows.Forms.CheckBox
        Me.chkLWY = New System.Windows.Forms.CheckBox
        Me.lblIR_LWY = New System.Windows.Forms.Label
        Me.lblPassFail_LWY = New System.Windows.Forms.Label
        Me.lblWebYielding2 = New System.Windows.Forms.Label
        Me.lblWebYielding1 = New System.Windows.Forms.Label
        Me.fra1_ = New System.Windows.Forms.GroupBox
        Me.chkFLBend = New System.Windows.Forms.CheckBox
        Me.chkFLB = New System.Windows.Forms.CheckBox
        Me.lblIR_LFB = New System.Windows.Forms.Label
        Me.lblPassFail_LFB = New System.Windows.Forms.Label
        Me.lblFlangeBending2 = New System.Windows.Forms.Label
        Me.lblFlangeBending1 = New System.Windows.Forms.Label
        Me.txtFyw = New System.Windows.Forms.TextBox
        Me.txtFyf = New System.Windows.Forms.TextBox
        Me.fraMethod = New System.Windows.Forms.GroupBox
        Me.optASD = New System.Windows.Forms.RadioButton
        Me.optLRFD = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblMdesU = New System.Windows.Forms.Label
        Me.lblFdesU = New System.Windows.Forms.Label
        Me.lblUnbrlU = New System.Windows.Forms.Label
        Me.lblkU = New System.Windows.Forms.Label
        Me.lblNbearU = New System.Windows.Forms.Label
        Me.lblFywU = New System.Windows.Forms.Label
        Me.lblFyfU = New System.Windows.Forms.Label
        Me.lblMa_u = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblSectiontw = New System.Windows.Forms.Label
        Me.lblSectionTf = New System.Windows.Forms.Label
        Me.lblSectionB = New System.Windows.Forms.Label
        Me.lblSectionD = New System.Windows.Forms.Label
        Me.lblSection = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblError = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.cmdUserSection = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblMyeild = New System.Windows.Forms.Label
        Me.cmdVeiwCalcDetails = New System.Windows.Forms.Button
        Me.MainMenu1.SuspendLayout()
        Me.fraPhiOmega.SuspendLayout()
        Me.fra4_.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.fra5_.SuspendLayout()
        Me.fra3_.SuspendLayout()
        Me.fra2_.SuspendLayout()
        Me.fra1_.SuspendLayout()
        Me.fraMethod.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPhiNonstandard
        '
        Me.lblPhiNonstandard.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblPhiNonstandard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPhiNonstandard.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPhiNonstandard.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPhiNonstandard.Location = New System.Drawing.Point(120, 33)
        Me.lblPhiNonstandard.Name = "lblPhiNonstandard"
        Me.lblPhiNonstandard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPhiNonstandard.Size = New System.Drawing.Size(121, 16)
        Me.lblPhiNonstandard.TabIndex = 103
        Me.lblPhiNonstandard.Text = "Phi or Omega changed"
        Me.lblPhiNonstandard.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblPhiNonstandard, """ Warning: either")
        Me.lblPhiNonstandard.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnufile, Me.mnuPrintOutput, Me.mnuSetFactors})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(665, 24)
        Me.MainMenu1.TabIndex = 104
        '
        'mnufile
        '
        Me.mnufile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
        Me.mnufile.Name = "mnufile"
        Me.mnufile.Size = New System.Drawing.Size(37, 20)
        Me.mnufile.Text = "File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(92, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuPrintOutput
        '
        Me.mnuPrintOutput.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
        Me.mnuPrintOutput.Name = "mnuPrintOutput"
        Me.mnuPrintOutput.Size = New System.Drawing.Size(83, 20)
        Me.mnuPrintOutput.Text = "Print output"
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
        'mnuSetFactors
        '
        Me.mnuSetFactors.Name = "mnuSetFactors"
        Me.mnuSetFactors.Size = New System.Drawing.Size(74, 20)
        Me.mnuSetFactors.Text = "Set factors"
        Me.mnuSetFactors.Visible = False
        '
        'fraPhiOmega
        '
        Me.fraPhiOmega.BackColor = System.Drawing.SystemColors.Control
        Me.fraPhiOmega.Controls.Add(Me.cmdReset)
        Me.fraPhiOmega.Controls.Add(Me.cmdApply)
        Me.fraPhiOmega.Controls.Add(Me.cmdCancel)
        Me.fraPhiOmega.Controls.Add(Me.txtOmega_5)
        Me.fraPhiOmega.Controls.Add(Me.txtPhi_5)
        Me.fraPhiOmega.Controls.Add(Me.txtOmega_4)
        Me.fraPhiOmega.Controls.Add(Me.txtPhi_4)
        Me.fraPhiOmega.Controls.Add(Me.txtOmega_3)
        Me.fraPhiOmega.Controls.Add(Me.txtPhi_3)
        Me.fraPhiOmega.Controls.Add(Me.txtOmega_2)
        Me.fraPhiOmega.Controls.Add(Me.txtPhi_2)
        Me.fraPhiOmega.Controls.Add(Me.txtOmega_1)
        Me.fraPhiOmega.Controls.Add(Me.txtPhi_1)
        Me.fraPhiOmega.Controls.Add(Me.lblErrorFactors)
        Me.fraPhiOmega.Controls.Add(Me.Label19)
        Me.fraPhiOmega.Controls.Add(Me.Label18)
        Me.fraPhiOmega.Controls.Add(Me.Label17)
        Me.fraPhiOmega.Controls.Add(Me.Label16)
        Me.fraPhiOmega.Controls.Add(Me.Label15)
        Me.fraPhiOmega.Controls.Add(Me.lblOmega)
        Me.fraPhiOmega.Controls.Add(Me.lblPhi)
        Me.fraPhiOmega.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPhiOmega.Location = New System.Drawing.Point(229, 84)
        Me.fraPhiOmega.Name = "fraPhiOmega"
        Me.fraPhiOmega.Padding = New System.Windows.Forms.Padding(0)
        Me.fraPhiOmega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPhiOmega.Size = New System.Drawing.Size(319, 193)
        Me.fraPhiOmega.TabIndex = 81
        Me.fraPhiOmega.TabStop = False
        Me.fraPhiOmega.Visible = False
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(246, 159)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(49, 23)
        Me.cmdReset.TabIndex = 101
        Me.cmdReset.Text = "Reset"
        Me.cmdReset.UseVisualStyleBackColor = False
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(135, 159)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(70, 23)
        Me.cmdApply.TabIndex = 100
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(24, 159)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(70, 23)
        Me.cmdCancel.TabIndex = 99
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'txtOmega_5
        '
        Me.txtOmega_5.AcceptsReturn = True
        Me.txtOmega_5.BackColor = System.Drawing.SystemColors.Window
        Me.txtOmega_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOmega_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOmega_5.Location = New System.Drawing.Point(246, 123)
        Me.txtOmega_5.MaxLength = 0
        Me.txtOmega_5.Name = "txtOmega_5"
        Me.txtOmega_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOmega_5.Size = New System.Drawing.Size(46, 20)
        Me.txtOmega_5.TabIndex = 98
        '
        'txtPhi_5
        '
        Me.txtPhi_5.AcceptsReturn = True
        Me.txtPhi_5.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhi_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhi_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhi_5.Location = New System.Drawing.Point(183, 123)
        Me.txtPhi_5.MaxLength = 0
        Me.txtPhi_5.Name = "txtPhi_5"
        Me.txtPhi_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhi_5.Size = New System.Drawing.Size(46, 20)
        Me.txtPhi_5.TabIndex = 97
        '
        'txtOmega_4
        '
        Me.txtOmega_4.AcceptsReturn = True
        Me.txtOmega_4.BackColor = System.Drawing.SystemColors.Window
        Me.txtOmega_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOmega_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOmega_4.Location = New System.Drawing.Point(246, 102)
        Me.txtOmega_4.MaxLength = 0
        Me.txtOmega_4.Name = "txtOmega_4"
        Me.txtOmega_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOmega_4.Size = New System.Drawing.Size(46, 20)
        Me.txtOmega_4.TabIndex = 96
        '
        'txtPhi_4
        '
        Me.txtPhi_4.AcceptsReturn = True
        Me.txtPhi_4.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhi_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhi_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhi_4.Location = New System.Drawing.Point(183, 102)
        Me.txtPhi_4.MaxLength = 0
        Me.txtPhi_4.Name = "txtPhi_4"
        Me.txtPhi_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhi_4.Size = New System.Drawing.Size(46, 20)
        Me.txtPhi_4.TabIndex = 95
        '
        'txtOmega_3
        '
        Me.txtOmega_3.AcceptsReturn = True
        Me.txtOmega_3.BackColor = System.Drawing.SystemColors.Window
        Me.txtOmega_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOmega_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOmega_3.Location = New System.Drawing.Point(246, 81)
        Me.txtOmega_3.MaxLength = 0
        Me.txtOmega_3.Name = "txtOmega_3"
        Me.txtOmega_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOmega_3.Size = New System.Drawing.Size(46, 20)
        Me.txtOmega_3.TabIndex = 94
        '
        'txtPhi_3
        '
        Me.txtPhi_3.AcceptsReturn = True
        Me.txtPhi_3.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhi_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhi_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhi_3.Location = New System.Drawing.Point(183, 81)
        Me.txtPhi_3.MaxLength = 0
        Me.txtPhi_3.Name = "txtPhi_3"
        Me.txtPhi_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhi_3.Size = New System.Drawing.Size(46, 20)
        Me.txtPhi_3.TabIndex = 93
        '
        'txtOmega_2
        '
        Me.txtOmega_2.AcceptsReturn = True
        Me.txtOmega_2.BackColor = System.Drawing.SystemColors.Window
        Me.txtOmega_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOmega_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOmega_2.Location = New System.Drawing.Point(246, 60)
        Me.txtOmega_2.MaxLength = 0
        Me.txtOmega_2.Name = "txtOmega_2"
        Me.txtOmega_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOmega_2.Size = New System.Drawing.Size(46, 20)
        Me.txtOmega_2.TabIndex = 92
        '
        'txtPhi_2
        '
        Me.txtPhi_2.AcceptsReturn = True
        Me.txtPhi_2.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhi_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhi_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhi_2.Location = New System.Drawing.Point(183, 60)
        Me.txtPhi_2.MaxLength = 0
        Me.txtPhi_2.Name = "txtPhi_2"
        Me.txtPhi_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhi_2.Size = New System.Drawing.Size(46, 20)
        Me.txtPhi_2.TabIndex = 91
        '
        'txtOmega_1
        '
        Me.txtOmega_1.AcceptsReturn = True
        Me.txtOmega_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtOmega_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOmega_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOmega_1.Location = New System.Drawing.Point(246, 39)
        Me.txtOmega_1.MaxLength = 0
        Me.txtOmega_1.Name = "txtOmega_1"
        Me.txtOmega_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOmega_1.Size = New System.Drawing.Size(46, 20)
        Me.txtOmega_1.TabIndex = 90
        '
        'txtPhi_1
        '
        Me.txtPhi_1.AcceptsReturn = True
        Me.txtPhi_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhi_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhi_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhi_1.Location = New System.Drawing.Point(183, 39)
        Me.txtPhi_1.MaxLength = 0
        Me.txtPhi_1.Name = "txtPhi_1"
        Me.txtPhi_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhi_1.Size = New System.Drawing.Size(46, 20)
        Me.txtPhi_1.TabIndex = 89
        '
        'lblErrorFactors
        '
        Me.lblErrorFactors.BackColor = System.Drawing.Color.Red
        Me.lblErrorFactors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblErrorFactors.ForeColor = System.Drawing.Color.White
        Me.lblErrorFactors.Location = New System.Drawing.Point(15, 18)
        Me.lblErrorFactors.Name = "lblErrorFactors"
        Me.lblErrorFactors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblErrorFactors.Size = New System.Drawing.Size(124, 16)
        Me.lblErrorFactors.TabIndex = 102
        Me.lblErrorFactors.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblErrorFactors.Visible = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(6, 129)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(181, 16)
        Me.Label19.TabIndex = 88
        Me.Label19.Text = "J10.5.  Web compression buckling"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(6, 108)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(157, 16)
        Me.Label18.TabIndex = 87
        Me.Label18.Text = "J10.4.  Web sidesway buckling"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(6, 87)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(157, 16)
        Me.Label17.TabIndex = 86
        Me.Label17.Text = "J10.3.  Web crippling"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(6, 66)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(136, 16)
        Me.Label16.TabIndex = 85
        Me.Label16.Text = "J10.2.  Web local yielding"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 42)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(154, 16)
        Me.Label15.TabIndex = 84
        Me.Label15.Text = "J10.1.  Flange local buckling"
        '
        'lblOmega
        '
        Me.lblOmega.BackColor = System.Drawing.SystemColors.Control
        Me.lblOmega.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOmega.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOmega.Location = New System.Drawing.Point(237, 15)
        Me.lblOmega.Name = "lblOmega"
        Me.lblOmega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOmega.Size = New System.Drawing.Size(73, 16)
        Me.lblOmega.TabIndex = 83
        Me.lblOmega.Text = "Omega (ASD)"
        '
        'lblPhi
        '
        Me.lblPhi.BackColor = System.Drawing.SystemColors.Control
        Me.lblPhi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPhi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPhi.Location = New System.Drawing.Point(171, 15)
        Me.lblPhi.Name = "lblPhi"
        Me.lblPhi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPhi.Size = New System.Drawing.Size(61, 13)
        Me.lblPhi.TabIndex = 82
        Me.lblPhi.Text = "Phi (LRFD)"
        '
        'txtOut
        '
        Me.txtOut.AcceptsReturn = True
        Me.txtOut.BackColor = System.Drawing.SystemColors.Window
        Me.txtOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOut.Location = New System.Drawing.Point(678, 165)
        Me.txtOut.MaxLength = 0
        Me.txtOut.Multiline = True
        Me.txtOut.Name = "txtOut"
        Me.txtOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOut.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOut.Size = New System.Drawing.Size(235, 319)
        Me.txtOut.TabIndex = 61
        Me.txtOut.Text = "Text1"
        Me.txtOut.Visible = False
        '
        'txtMua_WSB
        '
        Me.txtMua_WSB.AcceptsReturn = True
        Me.txtMua_WSB.BackColor = System.Drawing.SystemColors.Window
        Me.txtMua_WSB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMua_WSB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMua_WSB.Location = New System.Drawing.Point(123, 235)
        Me.txtMua_WSB.MaxLength = 0
        Me.txtMua_WSB.Name = "txtMua_WSB"
        Me.txtMua_WSB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMua_WSB.Size = New System.Drawing.Size(67, 20)
        Me.txtMua_WSB.TabIndex = 6
        Me.txtMua_WSB.Text = "0"
        '
        'txtUnbracedL
        '
        Me.txtUnbracedL.AcceptsReturn = True
        Me.txtUnbracedL.BackColor = System.Drawing.SystemColors.Window
        Me.txtUnbracedL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUnbracedL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUnbracedL.Location = New System.Drawing.Point(123, 156)
        Me.txtUnbracedL.MaxLength = 0
        Me.txtUnbracedL.Name = "txtUnbracedL"
        Me.txtUnbracedL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUnbracedL.Size = New System.Drawing.Size(67, 20)
        Me.txtUnbracedL.TabIndex = 4
        Me.txtUnbracedL.Text = "0"
        '
        'fra4_
        '
        Me.fra4_.BackColor = System.Drawing.SystemColors.Control
        Me.fra4_.Controls.Add(Me.chkWSBrestrained)
        Me.fra4_.Controls.Add(Me.chkWSB)
        Me.fra4_.Controls.Add(Me.lblWSBnote)
        Me.fra4_.Controls.Add(Me.lblPassFail_WSB)
        Me.fra4_.Controls.Add(Me.lblIR_WSB)
        Me.fra4_.Controls.Add(Me.lblWSB2)
        Me.fra4_.Controls.Add(Me.lblWSB1)
        Me.fra4_.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra4_.Location = New System.Drawing.Point(261, 332)
        Me.fra4_.Name = "fra4_"
        Me.fra4_.Padding = New System.Windows.Forms.Padding(0)
        Me.fra4_.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra4_.Size = New System.Drawing.Size(394, 103)
        Me.fra4_.TabIndex = 54
        Me.fra4_.TabStop = False
        Me.fra4_.Text = "Web sidesway buckling"
        '
        'chkWSBrestrained
        '
        Me.chkWSBrestrained.BackColor = System.Drawing.SystemColors.Control
        Me.chkWSBrestrained.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWSBrestrained.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWSBrestrained.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWSBrestrained.Location = New System.Drawing.Point(225, 42)
        Me.chkWSBrestrained.Name = "chkWSBrestrained"
        Me.chkWSBrestrained.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWSBrestrained.Size = New System.Drawing.Size(151, 31)
        Me.chkWSBrestrained.TabIndex = 71
        Me.chkWSBrestrained.Text = "Compression flange is restrained against rotation"
        Me.chkWSBrestrained.UseVisualStyleBackColor = False
        '
        'chkWSB
        '
        Me.chkWSB.BackColor = System.Drawing.SystemColors.Control
        Me.chkWSB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWSB.Checked = True
        Me.chkWSB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWSB.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWSB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWSB.Location = New System.Drawing.Point(240, 78)
        Me.chkWSB.Name = "chkWSB"
        Me.chkWSB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWSB.Size = New System.Drawing.Size(136, 22)
        Me.chkWSB.TabIndex = 64
        Me.chkWSB.Text = "Include in code check"
        Me.chkWSB.UseVisualStyleBackColor = False
        '
        'lblWSBnote
        '
        Me.lblWSBnote.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblWSBnote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWSBnote.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWSBnote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblWSBnote.Location = New System.Drawing.Point(12, 42)
        Me.lblWSBnote.Name = "lblWSBnote"
        Me.lblWSBnote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWSBnote.Size = New System.Drawing.Size(109, 46)
        Me.lblWSBnote.TabIndex = 72
        Me.lblWSBnote.Visible = False
        '
        'lblPassFail_WSB
        '
        Me.lblPassFail_WSB.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_WSB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_WSB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_WSB.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_WSB.Location = New System.Drawing.Point(360, 18)
        Me.lblPassFail_WSB.Name = "lblPassFail_WSB"
        Me.lblPassFail_WSB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_WSB.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_WSB.TabIndex = 58
        Me.lblPassFail_WSB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIR_WSB
        '
        Me.lblIR_WSB.BackColor = System.Drawing.SystemColors.Control
        Me.lblIR_WSB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR_WSB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIR_WSB.Location = New System.Drawing.Point(276, 18)
        Me.lblIR_WSB.Name = "lblIR_WSB"
        Me.lblIR_WSB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR_WSB.Size = New System.Drawing.Size(70, 19)
        Me.lblIR_WSB.TabIndex = 57
        '
        'lblWSB2
        '
        Me.lblWSB2.BackColor = System.Drawing.SystemColors.Control
        Me.lblWSB2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWSB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWSB2.Location = New System.Drawing.Point(177, 18)
        Me.lblWSB2.Name = "lblWSB2"
        Me.lblWSB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWSB2.Size = New System.Drawing.Size(61, 19)
        Me.lblWSB2.TabIndex = 56
        '
        'lblWSB1
        '
        Me.lblWSB1.BackColor = System.Drawing.SystemColors.Control
        Me.lblWSB1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWSB1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWSB1.Location = New System.Drawing.Point(9, 18)
        Me.lblWSB1.Name = "lblWSB1"
        Me.lblWSB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWSB1.Size = New System.Drawing.Size(157, 19)
        Me.lblWSB1.TabIndex = 55
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.opt360)
        Me.Frame5.Controls.Add(Me.opt1989)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(687, 42)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(88, 58)
        Me.Frame5.TabIndex = 36
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Code"
        Me.Frame5.Visible = False
        '
        'opt360
        '
        Me.opt360.BackColor = System.Drawing.SystemColors.Control
        Me.opt360.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt360.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt360.Location = New System.Drawing.Point(9, 36)
        Me.opt360.Name = "opt360"
        Me.opt360.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt360.Size = New System.Drawing.Size(61, 13)
        Me.opt360.TabIndex = 38
        Me.opt360.TabStop = True
        Me.opt360.Text = "360"
        Me.opt360.UseVisualStyleBackColor = False
        '
        'opt1989
        '
        Me.opt1989.BackColor = System.Drawing.SystemColors.Control
        Me.opt1989.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt1989.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt1989.Location = New System.Drawing.Point(9, 15)
        Me.opt1989.Name = "opt1989"
        Me.opt1989.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt1989.Size = New System.Drawing.Size(76, 16)
        Me.opt1989.TabIndex = 37
        Me.opt1989.TabStop = True
        Me.opt1989.Text = "1989"
        Me.opt1989.UseVisualStyleBackColor = False
        '
        'txtFBForce
        '
        Me.txtFBForce.AcceptsReturn = True
        Me.txtFBForce.BackColor = System.Drawing.SystemColors.Window
        Me.txtFBForce.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFBForce.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFBForce.Location = New System.Drawing.Point(123, 191)
        Me.txtFBForce.MaxLength = 0
        Me.txtFBForce.Name = "txtFBForce"
        Me.txtFBForce.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFBForce.Size = New System.Drawing.Size(67, 20)
        Me.txtFBForce.TabIndex = 5
        Me.txtFBForce.Text = "0"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.optUnitsSI)
        Me.Frame4.Controls.Add(Me.optUnitsUS)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(261, 33)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(229, 37)
        Me.Frame4.TabIndex = 32
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Units"
        '
        'optUnitsSI
        '
        Me.optUnitsSI.BackColor = System.Drawing.SystemColors.Control
        Me.optUnitsSI.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnitsSI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnitsSI.Location = New System.Drawing.Point(132, 13)
        Me.optUnitsSI.Name = "optUnitsSI"
        Me.optUnitsSI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnitsSI.Size = New System.Drawing.Size(97, 16)
        Me.optUnitsSI.TabIndex = 34
        Me.optUnitsSI.TabStop = True
        Me.optUnitsSI.Text = "SI (kN, mm)"
        Me.optUnitsSI.UseVisualStyleBackColor = False
        '
        'optUnitsUS
        '
        Me.optUnitsUS.BackColor = System.Drawing.SystemColors.Control
        Me.optUnitsUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnitsUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnitsUS.Location = New System.Drawing.Point(9, 12)
        Me.optUnitsUS.Name = "optUnitsUS"
        Me.optUnitsUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnitsUS.Size = New System.Drawing.Size(112, 19)
        Me.optUnitsUS.TabIndex = 33
        Me.optUnitsUS.TabStop = True
        Me.optUnitsUS.Text = "US (kips, inches)"
        Me.optUnitsUS.UseVisualStyleBackColor = False
        '
        'txtDistanceK
        '
        Me.txtDistanceK.AcceptsReturn = True
        Me.txtDistanceK.BackColor = System.Drawing.SystemColors.Window
        Me.txtDistanceK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDistanceK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDistanceK.Location = New System.Drawing.Point(123, 132)
        Me.txtDistanceK.MaxLength = 0
        Me.txtDistanceK.Name = "txtDistanceK"
        Me.txtDistanceK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDistanceK.Size = New System.Drawing.Size(67, 20)
        Me.txtDistanceK.TabIndex = 3
        Me.txtDistanceK.Text = "0"
        '
        'txtBearingN
        '
        Me.txtBearingN.AcceptsReturn = True
        Me.txtBearingN.BackColor = System.Drawing.SystemColors.Window
        Me.txtBearingN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBearingN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBearingN.Location = New System.Drawing.Point(123, 108)
        Me.txtBearingN.MaxLength = 0
        Me.txtBearingN.Name = "txtBearingN"
        Me.txtBearingN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBearingN.Size = New System.Drawing.Size(67, 20)
        Me.txtBearingN.TabIndex = 2
        Me.txtBearingN.Text = "0"
        '
        'Combo_sect
        '
        Me.Combo_sect.BackColor = System.Drawing.SystemColors.Control
        Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_sect.Location = New System.Drawing.Point(12, 391)
        Me.Combo_sect.Name = "Combo_sect"
        Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_sect.Size = New System.Drawing.Size(176, 21)
        Me.Combo_sect.TabIndex = 29
        Me.Combo_sect.Text = "British"
        '
        'lstSections
        '
        Me.lstSections.BackColor = System.Drawing.SystemColors.Window
        Me.lstSections.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSections.Location = New System.Drawing.Point(12, 412)
        Me.lstSections.Name = "lstSections"
        Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSections.Size = New System.Drawing.Size(176, 82)
        Me.lstSections.TabIndex = 28
        '
        'fra5_
        '
        Me.fra5_.BackColor = System.Drawing.SystemColors.Control
        Me.fra5_.Controls.Add(Me.chkCBWend)
        Me.fra5_.Controls.Add(Me.chkCBW)
        Me.fra5_.Controls.Add(Me.lblIR_CBW)
        Me.fra5_.Controls.Add(Me.lblPassFail_CBW)
        Me.fra5_.Controls.Add(Me.lblCompressionBuckling2)
        Me.fra5_.Controls.Add(Me.lblCompressionBuckling1)
        Me.fra5_.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra5_.Location = New System.Drawing.Point(261, 449)
        Me.fra5_.Name = "fra5_"
        Me.fra5_.Padding = New System.Windows.Forms.Padding(0)
        Me.fra5_.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra5_.Size = New System.Drawing.Size(394, 70)
        Me.fra5_.TabIndex = 25
        Me.fra5_.TabStop = False
        Me.fra5_.Text = "Compression buckling"
        '
        'chkCBWend
        '
        Me.chkCBWend.BackColor = System.Drawing.SystemColors.Control
        Me.chkCBWend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCBWend.Checked = True
        Me.chkCBWend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCBWend.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCBWend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCBWend.Location = New System.Drawing.Point(9, 42)
        Me.chkCBWend.Name = "chkCBWend"
        Me.chkCBWend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCBWend.Size = New System.Drawing.Size(169, 19)
        Me.chkCBWend.TabIndex = 69
        Me.chkCBWend.Text = "Loads < D/2 from beam end"
        Me.chkCBWend.UseVisualStyleBackColor = False
        '
        'chkCBW
        '
        Me.chkCBW.BackColor = System.Drawing.SystemColors.Control
        Me.chkCBW.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCBW.Checked = True
        Me.chkCBW.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCBW.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCBW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCBW.Location = New System.Drawing.Point(243, 42)
        Me.chkCBW.Name = "chkCBW"
        Me.chkCBW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCBW.Size = New System.Drawing.Size(133, 19)
        Me.chkCBW.TabIndex = 66
        Me.chkCBW.Text = "Include in code check"
        Me.chkCBW.UseVisualStyleBackColor = False
        '
        'lblIR_CBW
        '
        Me.lblIR_CBW.BackColor = System.Drawing.SystemColors.Control
        Me.lblIR_CBW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR_CBW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIR_CBW.Location = New System.Drawing.Point(276, 18)
        Me.lblIR_CBW.Name = "lblIR_CBW"
        Me.lblIR_CBW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR_CBW.Size = New System.Drawing.Size(70, 19)
        Me.lblIR_CBW.TabIndex = 49
        Me.lblIR_CBW.Text = " "
        '
        'lblPassFail_CBW
        '
        Me.lblPassFail_CBW.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_CBW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_CBW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_CBW.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_CBW.Location = New System.Drawing.Point(360, 18)
        Me.lblPassFail_CBW.Name = "lblPassFail_CBW"
        Me.lblPassFail_CBW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_CBW.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_CBW.TabIndex = 45
        Me.lblPassFail_CBW.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCompressionBuckling2
        '
        Me.lblCompressionBuckling2.BackColor = System.Drawing.SystemColors.Control
        Me.lblCompressionBuckling2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompressionBuckling2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCompressionBuckling2.Location = New System.Drawing.Point(177, 18)
        Me.lblCompressionBuckling2.Name = "lblCompressionBuckling2"
        Me.lblCompressionBuckling2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompressionBuckling2.Size = New System.Drawing.Size(61, 19)
        Me.lblCompressionBuckling2.TabIndex = 27
        '
        'lblCompressionBuckling1
        '
        Me.lblCompressionBuckling1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCompressionBuckling1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompressionBuckling1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCompressionBuckling1.Location = New System.Drawing.Point(9, 18)
        Me.lblCompressionBuckling1.Name = "lblCompressionBuckling1"
        Me.lblCompressionBuckling1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompressionBuckling1.Size = New System.Drawing.Size(154, 19)
        Me.lblCompressionBuckling1.TabIndex = 26
        '
        'fra3_
        '
        Me.fra3_.BackColor = System.Drawing.SystemColors.Control
        Me.fra3_.Controls.Add(Me.chkWCend)
        Me.fra3_.Controls.Add(Me.chkWC)
        Me.fra3_.Controls.Add(Me.lblIR_WC)
        Me.fra3_.Controls.Add(Me.lblPassFail_WC)
        Me.fra3_.Controls.Add(Me.lblWebCrippling2)
        Me.fra3_.Controls.Add(Me.lblWebCrippling1)
        Me.fra3_.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra3_.Location = New System.Drawing.Point(261, 251)
        Me.fra3_.Name = "fra3_"
        Me.fra3_.Padding = New System.Windows.Forms.Padding(0)
        Me.fra3_.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra3_.Size = New System.Drawing.Size(394, 67)
        Me.fra3_.TabIndex = 22
        Me.fra3_.TabStop = False
        Me.fra3_.Text = "Web crippling"
        '
        'chkWCend
        '
        Me.chkWCend.BackColor = System.Drawing.SystemColors.Control
        Me.chkWCend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWCend.Checked = True
        Me.chkWCend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWCend.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWCend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWCend.Location = New System.Drawing.Point(9, 42)
        Me.chkWCend.Name = "chkWCend"
        Me.chkWCend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWCend.Size = New System.Drawing.Size(169, 16)
        Me.chkWCend.TabIndex = 70
        Me.chkWCend.Text = "Load  < D/2 from beam end"
        Me.chkWCend.UseVisualStyleBackColor = False
        '
        'chkWC
        '
        Me.chkWC.BackColor = System.Drawing.SystemColors.Control
        Me.chkWC.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWC.Checked = True
        Me.chkWC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWC.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWC.Location = New System.Drawing.Point(240, 42)
        Me.chkWC.Name = "chkWC"
        Me.chkWC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWC.Size = New System.Drawing.Size(136, 16)
        Me.chkWC.TabIndex = 65
        Me.chkWC.Text = "Include in code check"
        Me.chkWC.UseVisualStyleBackColor = False
        '
        'lblIR_WC
        '
        Me.lblIR_WC.BackColor = System.Drawing.SystemColors.Control
        Me.lblIR_WC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR_WC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIR_WC.Location = New System.Drawing.Point(276, 18)
        Me.lblIR_WC.Name = "lblIR_WC"
        Me.lblIR_WC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR_WC.Size = New System.Drawing.Size(70, 19)
        Me.lblIR_WC.TabIndex = 48
        '
        'lblPassFail_WC
        '
        Me.lblPassFail_WC.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_WC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_WC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_WC.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_WC.Location = New System.Drawing.Point(360, 18)
        Me.lblPassFail_WC.Name = "lblPassFail_WC"
        Me.lblPassFail_WC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_WC.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_WC.TabIndex = 44
        Me.lblPassFail_WC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWebCrippling2
        '
        Me.lblWebCrippling2.BackColor = System.Drawing.SystemColors.Control
        Me.lblWebCrippling2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWebCrippling2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWebCrippling2.Location = New System.Drawing.Point(177, 18)
        Me.lblWebCrippling2.Name = "lblWebCrippling2"
        Me.lblWebCrippling2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWebCrippling2.Size = New System.Drawing.Size(61, 19)
        Me.lblWebCrippling2.TabIndex = 24
        Me.lblWebCrippling2.Text = " "
        '
        'lblWebCrippling1
        '
        Me.lblWebCrippling1.BackColor = System.Drawing.SystemColors.Control
        Me.lblWebCrippling1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWebCrippling1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWebCrippling1.Location = New System.Drawing.Point(9, 18)
        Me.lblWebCrippling1.Name = "lblWebCrippling1"
        Me.lblWebCrippling1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWebCrippling1.Size = New System.Drawing.Size(157, 19)
        Me.lblWebCrippling1.TabIndex = 23
        '
        'fra2_
        '
        Me.fra2_.BackColor = System.Drawing.SystemColors.Control
        Me.fra2_.Controls.Add(Me.chkLWYend)
        Me.fra2_.Controls.Add(Me.chkLWY)
        Me.fra2_.Controls.Add(Me.lblIR_LWY)
        Me.fra2_.Controls.Add(Me.lblPassFail_LWY)
        Me.fra2_.Controls.Add(Me.lblWebYielding2)
        Me.fra2_.Controls.Add(Me.lblWebYielding1)
        Me.fra2_.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra2_.Location = New System.Drawing.Point(261, 167)
        Me.fra2_.Name = "fra2_"
        Me.fra2_.Padding = New System.Windows.Forms.Padding(0)
        Me.fra2_.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra2_.Size = New System.Drawing.Size(394, 70)
        Me.fra2_.TabIndex = 19
        Me.fra2_.TabStop = False
        Me.fra2_.Text = "Local web yielding"
        '
        'chkLWYend
        '
        Me.chkLWYend.BackColor = System.Drawing.SystemColors.Control
        Me.chkLWYend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLWYend.Checked = True
        Me.chkLWYend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLWYend.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLWYend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLWYend.Location = New System.Drawing.Point(9, 42)
        Me.chkLWYend.Name = "chkLWYend"
        Me.chkLWYend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLWYend.Size = New System.Drawing.Size(169, 19)
        Me.chkLWYend.TabIndex = 68
        Me.chkLWYend.Text = "Load < D from beam end"
        Me.chkLWYend.UseVisualStyleBackColor = False
        '
        'chkLWY
        '
        Me.chkLWY.BackColor = System.Drawing.SystemColors.Control
        Me.chkLWY.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLWY.Checked = True
        Me.chkLWY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLWY.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLWY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLWY.Location = New System.Drawing.Point(240, 42)
        Me.chkLWY.Name = "chkLWY"
        Me.chkLWY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLWY.Size = New System.Drawing.Size(136, 19)
        Me.chkLWY.TabIndex = 63
        Me.chkLWY.Text = "Include in code check"
        Me.chkLWY.UseVisualStyleBackColor = False
        '
        'lblIR_LWY
        '
        Me.lblIR_LWY.BackColor = System.Drawing.SystemColors.Control
        Me.lblIR_LWY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR_LWY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIR_LWY.Location = New System.Drawing.Point(276, 18)
        Me.lblIR_LWY.Name = "lblIR_LWY"
        Me.lblIR_LWY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR_LWY.Size = New System.Drawing.Size(70, 19)
        Me.lblIR_LWY.TabIndex = 47
        '
        'lblPassFail_LWY
        '
        Me.lblPassFail_LWY.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_LWY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_LWY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_LWY.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_LWY.Location = New System.Drawing.Point(360, 21)
        Me.lblPassFail_LWY.Name = "lblPassFail_LWY"
        Me.lblPassFail_LWY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_LWY.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_LWY.TabIndex = 43
        Me.lblPassFail_LWY.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWebYielding2
        '
        Me.lblWebYielding2.BackColor = System.Drawing.SystemColors.Control
        Me.lblWebYielding2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWebYielding2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWebYielding2.Location = New System.Drawing.Point(177, 18)
        Me.lblWebYielding2.Name = "lblWebYielding2"
        Me.lblWebYielding2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWebYielding2.Size = New System.Drawing.Size(61, 19)
        Me.lblWebYielding2.TabIndex = 21
        '
        'lblWebYielding1
        '
        Me.lblWebYielding1.BackColor = System.Drawing.SystemColors.Control
        Me.lblWebYielding1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWebYielding1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWebYielding1.Location = New System.Drawing.Point(9, 18)
        Me.lblWebYielding1.Name = "lblWebYielding1"
        Me.lblWebYielding1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWebYielding1.Size = New System.Drawing.Size(160, 19)
        Me.lblWebYielding1.TabIndex = 20
        '
        'fra1_
        '
        Me.fra1_.BackColor = System.Drawing.SystemColors.Control
        Me.fra1_.Controls.Add(Me.chkFLBend)
        Me.fra1_.Controls.Add(Me.chkFLB)
        Me.fra1_.Controls.Add(Me.lblIR_LFB)
        Me.fra1_.Controls.Add(Me.lblPassFail_LFB)
        Me.fra1_.Controls.Add(Me.lblFlangeBending2)
        Me.fra1_.Controls.Add(Me.lblFlangeBending1)
        Me.fra1_.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fra1_.Location = New System.Drawing.Point(261, 84)
        Me.fra1_.Name = "fra1_"
        Me.fra1_.Padding = New System.Windows.Forms.Padding(0)
        Me.fra1_.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fra1_.Size = New System.Drawing.Size(394, 70)
        Me.fra1_.TabIndex = 16
        Me.fra1_.TabStop = False
        Me.fra1_.Text = "Flange local bending"
        '
        'chkFLBend
        '
        Me.chkFLBend.BackColor = System.Drawing.SystemColors.Control
        Me.chkFLBend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFLBend.Checked = True
        Me.chkFLBend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFLBend.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFLBend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFLBend.Location = New System.Drawing.Point(9, 42)
        Me.chkFLBend.Name = "chkFLBend"
        Me.chkFLBend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFLBend.Size = New System.Drawing.Size(169, 16)
        Me.chkFLBend.TabIndex = 67
        Me.chkFLBend.Text = "Load < 10 * tf  from beam end"
        Me.chkFLBend.UseVisualStyleBackColor = False
        '
        'chkFLB
        '
        Me.chkFLB.BackColor = System.Drawing.SystemColors.Control
        Me.chkFLB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFLB.Checked = True
        Me.chkFLB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFLB.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFLB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFLB.Location = New System.Drawing.Point(240, 42)
        Me.chkFLB.Name = "chkFLB"
        Me.chkFLB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFLB.Size = New System.Drawing.Size(136, 16)
        Me.chkFLB.TabIndex = 62
        Me.chkFLB.Text = "Include in code check"
        Me.chkFLB.UseVisualStyleBackColor = False
        '
        'lblIR_LFB
        '
        Me.lblIR_LFB.BackColor = System.Drawing.SystemColors.Control
        Me.lblIR_LFB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR_LFB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIR_LFB.Location = New System.Drawing.Point(276, 18)
        Me.lblIR_LFB.Name = "lblIR_LFB"
        Me.lblIR_LFB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR_LFB.Size = New System.Drawing.Size(70, 16)
        Me.lblIR_LFB.TabIndex = 46
        '
        'lblPassFail_LFB
        '
        Me.lblPassFail_LFB.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_LFB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_LFB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_LFB.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_LFB.Location = New System.Drawing.Point(360, 18)
        Me.lblPassFail_LFB.Name = "lblPassFail_LFB"
        Me.lblPassFail_LFB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_LFB.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_LFB.TabIndex = 42
        Me.lblPassFail_LFB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFlangeBending2
        '
        Me.lblFlangeBending2.BackColor = System.Drawing.SystemColors.Control
        Me.lblFlangeBending2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFlangeBending2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFlangeBending2.Location = New System.Drawing.Point(177, 18)
        Me.lblFlangeBending2.Name = "lblFlangeBending2"
        Me.lblFlangeBending2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFlangeBending2.Size = New System.Drawing.Size(61, 16)
        Me.lblFlangeBending2.TabIndex = 18
        '
        'lblFlangeBending1
        '
        Me.lblFlangeBending1.BackColor = System.Drawing.SystemColors.Control
        Me.lblFlangeBending1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFlangeBending1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFlangeBending1.Location = New System.Drawing.Point(9, 18)
        Me.lblFlangeBending1.Name = "lblFlangeBending1"
        Me.lblFlangeBending1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFlangeBending1.Size = New System.Drawing.Size(160, 16)
        Me.lblFlangeBending1.TabIndex = 17
        Me.lblFlangeBending1.Text = "Section capacity (J10-1) ="
        '
        'txtFyw
        '
        Me.txtFyw.AcceptsReturn = True
        Me.txtFyw.BackColor = System.Drawing.SystemColors.Window
        Me.txtFyw.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFyw.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFyw.Location = New System.Drawing.Point(123, 81)
        Me.txtFyw.MaxLength = 0
        Me.txtFyw.Name = "txtFyw"
        Me.txtFyw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFyw.Size = New System.Drawing.Size(67, 20)
        Me.txtFyw.TabIndex = 1
        '
        'txtFyf
        '
        Me.txtFyf.AcceptsReturn = True
        Me.txtFyf.BackColor = System.Drawing.SystemColors.Window
        Me.txtFyf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFyf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFyf.Location = New System.Drawing.Point(123, 57)
        Me.txtFyf.MaxLength = 0
        Me.txtFyf.Name = "txtFyf"
        Me.txtFyf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFyf.Size = New System.Drawing.Size(67, 20)
        Me.txtFyf.TabIndex = 0
        '
        'fraMethod
        '
        Me.fraMethod.BackColor = System.Drawing.SystemColors.Control
        Me.fraMethod.Controls.Add(Me.optASD)
        Me.fraMethod.Controls.Add(Me.optLRFD)
        Me.fraMethod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMethod.Location = New System.Drawing.Point(522, 33)
        Me.fraMethod.Name = "fraMethod"
        Me.fraMethod.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMethod.Size = New System.Drawing.Size(133, 37)
        Me.fraMethod.TabIndex = 13
        Me.fraMethod.TabStop = False
        Me.fraMethod.Text = "Design method"
        '
        'optASD
        '
        Me.optASD.BackColor = System.Drawing.SystemColors.Control
        Me.optASD.Cursor = System.Windows.Forms.Cursors.Default
        Me.optASD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optASD.Location = New System.Drawing.Point(72, 15)
        Me.optASD.Name = "optASD"
        Me.optASD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optASD.Size = New System.Drawing.Size(52, 19)
        Me.optASD.TabIndex = 15
        Me.optASD.TabStop = True
        Me.optASD.Text = "ASD"
        Me.optASD.UseVisualStyleBackColor = False
        '
        'optLRFD
        '
        Me.optLRFD.BackColor = System.Drawing.SystemColors.Control
        Me.optLRFD.Checked = True
        Me.optLRFD.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLRFD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLRFD.Location = New System.Drawing.Point(9, 15)
        Me.optLRFD.Name = "optLRFD"
        Me.optLRFD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLRFD.Size = New System.Drawing.Size(76, 19)
        Me.optLRFD.TabIndex = 14
        Me.optLRFD.TabStop = True
        Me.optLRFD.Text = "LRFD"
        Me.optLRFD.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(9, 33)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(91, 19)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "Input data"
        '
        'lblMdesU
        '
        Me.lblMdesU.BackColor = System.Drawing.SystemColors.Control
        Me.lblMdesU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMdesU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMdesU.Location = New System.Drawing.Point(195, 238)
        Me.lblMdesU.Name = "lblMdesU"
        Me.lblMdesU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMdesU.Size = New System.Drawing.Size(40, 16)
        Me.lblMdesU.TabIndex = 79
        '
        'lblFdesU
        '
        Me.lblFdesU.BackColor = System.Drawing.SystemColors.Control
        Me.lblFdesU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFdesU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFdesU.Location = New System.Drawing.Point(195, 194)
        Me.lblFdesU.Name = "lblFdesU"
        Me.lblFdesU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFdesU.Size = New System.Drawing.Size(40, 16)
        Me.lblFdesU.TabIndex = 78
        '
        'lblUnbrlU
        '
        Me.lblUnbrlU.BackColor = System.Drawing.SystemColors.Control
        Me.lblUnbrlU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnbrlU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnbrlU.Location = New System.Drawing.Point(195, 159)
        Me.lblUnbrlU.Name = "lblUnbrlU"
        Me.lblUnbrlU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnbrlU.Size = New System.Drawing.Size(40, 16)
        Me.lblUnbrlU.TabIndex = 77
        '
        'lblkU
        '
        Me.lblkU.BackColor = System.Drawing.SystemColors.Control
        Me.lblkU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblkU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkU.Location = New System.Drawing.Point(195, 135)
        Me.lblkU.Name = "lblkU"
        Me.lblkU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblkU.Size = New System.Drawing.Size(40, 16)
        Me.lblkU.TabIndex = 76
        '
        'lblNbearU
        '
        Me.lblNbearU.BackColor = System.Drawing.SystemColors.Control
        Me.lblNbearU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNbearU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNbearU.Location = New System.Drawing.Point(195, 111)
        Me.lblNbearU.Name = "lblNbearU"
        Me.lblNbearU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNbearU.Size = New System.Drawing.Size(40, 16)
        Me.lblNbearU.TabIndex = 75
        '
        'lblFywU
        '
        Me.lblFywU.BackColor = System.Drawing.SystemColors.Control
        Me.lblFywU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFywU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFywU.Location = New System.Drawing.Point(195, 84)
        Me.lblFywU.Name = "lblFywU"
        Me.lblFywU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFywU.Size = New System.Drawing.Size(40, 16)
        Me.lblFywU.TabIndex = 74
        '
        'lblFyfU
        '
        Me.lblFyfU.BackColor = System.Drawing.SystemColors.Control
        Me.lblFyfU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFyfU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFyfU.Location = New System.Drawing.Point(195, 60)
        Me.lblFyfU.Name = "lblFyfU"
        Me.lblFyfU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFyfU.Size = New System.Drawing.Size(40, 16)
        Me.lblFyfU.TabIndex = 73
        '
        'lblMa_u
        '
        Me.lblMa_u.BackColor = System.Drawing.SystemColors.Control
        Me.lblMa_u.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMa_u.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMa_u.Location = New System.Drawing.Point(9, 223)
        Me.lblMa_u.Name = "lblMa_u"
        Me.lblMa_u.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMa_u.Size = New System.Drawing.Size(102, 40)
        Me.lblMa_u.TabIndex = 60
        Me.lblMa_u.Text = "Required moment capacity of beam. Mu, Ma  (J10-6, -7)"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(9, 159)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(96, 16)
        Me.Label11.TabIndex = 59
        Me.Label11.Text = "Unbraced length l"
        '
        'lblSectiontw
        '
        Me.lblSectiontw.BackColor = System.Drawing.SystemColors.Control
        Me.lblSectiontw.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSectiontw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSectiontw.Location = New System.Drawing.Point(72, 335)
        Me.lblSectiontw.Name = "lblSectiontw"
        Me.lblSectiontw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSectiontw.Size = New System.Drawing.Size(61, 13)
        Me.lblSectiontw.TabIndex = 53
        Me.lblSectiontw.Text = "Label14"
        '
        'lblSectionTf
        '
        Me.lblSectionTf.BackColor = System.Drawing.SystemColors.Control
        Me.lblSectionTf.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSectionTf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSectionTf.Location = New System.Drawing.Point(72, 320)
        Me.lblSectionTf.Name = "lblSectionTf"
        Me.lblSectionTf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSectionTf.Size = New System.Drawing.Size(61, 13)
        Me.lblSectionTf.TabIndex = 52
        Me.lblSectionTf.Text = "Label13"
        '
        'lblSectionB
        '
        Me.lblSectionB.BackColor = System.Drawing.SystemColors.Control
        Me.lblSectionB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSectionB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSectionB.Location = New System.Drawing.Point(72, 305)
        Me.lblSectionB.Name = "lblSectionB"
        Me.lblSectionB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSectionB.Size = New System.Drawing.Size(61, 13)
        Me.lblSectionB.TabIndex = 51
        Me.lblSectionB.Text = "Label12"
        '
        'lblSectionD
        '
        Me.lblSectionD.BackColor = System.Drawing.SystemColors.Control
        Me.lblSectionD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSectionD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSectionD.Location = New System.Drawing.Point(72, 290)
        Me.lblSectionD.Name = "lblSectionD"
        Me.lblSectionD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSectionD.Size = New System.Drawing.Size(61, 13)
        Me.lblSectionD.TabIndex = 50
        Me.lblSectionD.Text = "Label11"
        '
        'lblSection
        '
        Me.lblSection.BackColor = System.Drawing.SystemColors.Control
        Me.lblSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSection.Location = New System.Drawing.Point(72, 275)
        Me.lblSection.Name = "lblSection"
        Me.lblSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSection.Size = New System.Drawing.Size(163, 13)
        Me.lblSection.TabIndex = 41
        Me.lblSection.Text = "Label11"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(10, 275)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Section "
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.SystemColors.Control
        Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblError.Location = New System.Drawing.Point(10, 369)
        Me.lblError.Name = "lblError"
        Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblError.Size = New System.Drawing.Size(211, 16)
        Me.lblError.TabIndex = 39
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(9, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(121, 31)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Design force(s) acting on the flange(s)"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(9, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(85, 16)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Distance k"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(9, 111)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(88, 16)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Bearing length N"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(9, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(79, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Fy web"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(9, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(79, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Fy flange"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(10, 335)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "t web"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(10, 320)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "T flange"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(10, 305)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Breadth"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 290)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Depth"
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
        'cmdUserSection
        '
        Me.cmdUserSection.Location = New System.Drawing.Point(13, 498)
        Me.cmdUserSection.Name = "cmdUserSection"
        Me.cmdUserSection.Size = New System.Drawing.Size(176, 23)
        Me.cmdUserSection.TabIndex = 105
        Me.cmdUserSection.Text = "Input section directly"
        Me.cmdUserSection.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(9, 349)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(58, 13)
        Me.Label12.TabIndex = 106
        Me.Label12.Text = "Myield"
        '
        'lblMyeild
        '
        Me.lblMyeild.BackColor = System.Drawing.SystemColors.Control
        Me.lblMyeild.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMyeild.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMyeild.Location = New System.Drawing.Point(72, 349)
        Me.lblMyeild.Name = "lblMyeild"
        Me.lblMyeild.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMyeild.Size = New System.Drawing.Size(61, 13)
        Me.lblMyeild.TabIndex = 107
        Me.lblMyeild.Text = "Label14"
        '
        'cmdVeiwCalcDetails
        '
        Me.cmdVeiwCalcDetails.Location = New System.Drawing.Point(150, 301)
        Me.cmdVeiwCalcDetails.Name = "cmdVeiwCalcDetails"
        Me.cmdVeiwCalcDetails.Size = New System.Drawing.Size(105, 47)
        Me.cmdVeiwCalcDetails.TabIndex = 108
        Me.cmdVeiwCalcDetails.Text = "View Calculation Details - TEST" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdVeiwCalcDetails.UseVisualStyleBackColor = True
        Me.cmdVeiwCalcDetails.Visible = False
        '
        'frmAISCwebCrushing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(665, 529)
        Me.Controls.Add(Me.cmdVeiwCalcDetails)
        Me.Controls.Add(Me.lblMyeild)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmdUserSection)
        Me.Controls.Add(Me.fraPhiOmega)
        Me.Controls.Add(Me.txtOut)
        Me.Controls.Add(Me.txtMua_WSB)
        Me.Controls.Add(Me.txtUnbracedL)
        Me.Controls.Add(Me.fra4_)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.txtFBForce)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.txtDistanceK)
        Me.Controls.Add(Me.txtBearingN)
        Me.Controls.Add(Me.Combo_sect)
        Me.Controls.Add(Me.lstSections)
        Me.Controls.Add(Me.fra5_)
        Me.Controls.Add(Me.fra3_)
        Me.Controls.Add(Me.fra2_)
        Me.Controls.Add(Me.fra1_)
        Me.Controls.Add(Me.txtFyw)
        Me.Controls.Add(Me.txtFyf)
        Me.Controls.Add(Me.fraMethod)
        Me.Controls.Add(Me.lblPhiNonstandard)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblMdesU)
        Me.Controls.Add(Me.lblFdesU)
        Me.Controls.Add(Me.lblUnbrlU)
        Me.Controls.Add(Me.lblkU)
        Me.Controls.Add(Me.lblNbearU)
        Me.Controls.Add(Me.lblFywU)
        Me.Controls.Add(Me.lblFyfU)
        Me.Controls.Add(Me.lblMa_u)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblSectiontw)
        Me.Controls.Add(Me.lblSectionTf)
        Me.Controls.Add(Me.lblSectionB)
        Me.Controls.Add(Me.lblSectionD)
        Me.Controls.Add(Me.lblSection)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(11, 57)
        Me.Name = "frmAISCwebCrushing"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Form1"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.fraPhiOmega.ResumeLayout(False)
        Me.fraPhiOmega.PerformLayout()
        Me.fra4_.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.fra5_.ResumeLayout(False)
        Me.fra3_.ResumeLayout(False)
        Me.fra2_.ResumeLayout(False)
        Me.fra1_.ResumeLayout(False)
        Me.fraMethod.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
