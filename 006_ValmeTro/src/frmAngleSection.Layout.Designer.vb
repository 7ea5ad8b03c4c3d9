Partial Class frmAngleSection
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAngleSection))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.CMDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.cmdViewCalcs = New System.Windows.Forms.Button
        Me.txtOut = New System.Windows.Forms.TextBox
        Me.lblPassFail_32 = New System.Windows.Forms.Label
        Me.lblPassFail_31 = New System.Windows.Forms.Label
        Me.lblOut_58 = New System.Windows.Forms.Label
        Me.lblOut_50 = New System.Windows.Forms.Label
        Me.lblOut_65 = New System.Windows.Forms.Label
        Me.lblOut_64 = New System.Windows.Forms.Label
        Me.lblOut_63 = New System.Windows.Forms.Label
        Me.lblOut_62 = New System.Windows.Forms.Label
        Me.lblOut_61 = New System.Windows.Forms.Label
        Me.lblOut_60 = New System.Windows.Forms.Label
        Me.lblOut_59 = New System.Windows.Forms.Label
        Me.lblOut_57 = New System.Windows.Forms.Label
        Me.lblOut_56 = New System.Windows.Forms.Label
        Me.lblOut_55 = New System.Windows.Forms.Label
        Me.lblOut_54 = New System.Windows.Forms.Label
        Me.lblOut_53 = New System.Windows.Forms.Label
        Me.lblOut_52 = New System.Windows.Forms.Label
        Me.lblOut_51 = New System.Windows.Forms.Label
        Me.lblOut_49 = New System.Windows.Forms.Label
        Me._lblGeneral_12 = New System.Windows.Forms.Label
        Me._lblGeneral_13 = New System.Windows.Forms.Label
        Me.lblResults_0 = New System.Windows.Forms.Label
        Me.lblGeneral_14 = New System.Windows.Forms.Label
        Me.lblError = New System.Windows.Forms.Label
        Me.lblOut_11 = New System.Windows.Forms.Label
        Me.lblOut_12 = New System.Windows.Forms.Label
        Me.lblOut_13 = New System.Windows.Forms.Label
        Me.lblOut_14 = New System.Windows.Forms.Label
        Me.lblOut_15 = New System.Windows.Forms.Label
        Me.lblOut_16 = New System.Windows.Forms.Label
        Me.lblOut_17 = New System.Windows.Forms.Label
        Me.lblOut_18 = New System.Windows.Forms.Label
        Me.lblOut_20 = New System.Windows.Forms.Label
        Me.lblOut_21 = New System.Windows.Forms.Label
        Me.lblOut_22 = New System.Windows.Forms.Label
        Me.lblOut_23 = New System.Windows.Forms.Label
        Me.lblOut_24 = New System.Windows.Forms.Label
        Me.lblOut_25 = New System.Windows.Forms.Label
        Me.lblOut_26 = New System.Windows.Forms.Label
        Me.lblOut_19 = New System.Windows.Forms.Label
        Me.lblOut_27 = New System.Windows.Forms.Label
        Me.lblOut_31 = New System.Windows.Forms.Label
        Me.lblOut_32 = New System.Windows.Forms.Label
        Me.lblOut_33 = New System.Windows.Forms.Label
        Me.lblOut_34 = New System.Windows.Forms.Label
        Me.lblOut_35 = New System.Windows.Forms.Label
        Me.lblOut_36 = New System.Windows.Forms.Label
        Me.lblOut_37 = New System.Windows.Forms.Label
        Me.lblOut_38 = New System.Windows.Forms.Label
        Me.lblOut_40 = New System.Windows.Forms.Label
        Me.lblOut_41 = New System.Windows.Forms.Label
        Me.lblOut_42 = New System.Windows.Forms.Label
        Me.lblOut_43 = New System.Windows.Forms.Label
        Me.lblOut_44 = New System.Windows.Forms.Label
        Me.lblOut_45 = New System.Windows.Forms.Label
        Me.lblOut_46 = New System.Windows.Forms.Label
        Me.lblOut_39 = New System.Windows.Forms.Label
        Me.lblOut_47 = New System.Windows.Forms.Label
        Me.lblPassFail_11 = New System.Windows.Forms.Label
        Me.lblPassFail_12 = New System.Windows.Forms.Label
        Me.lblPassFail_21 = New System.Windows.Forms.Label
        Me.lblPassFail_22 = New System.Windows.Forms.Label
        Me.lblPassFail_0 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.optUnits_0 = New System.Windows.Forms.RadioButton
        Me.optUnits_1 = New System.Windows.Forms.RadioButton
        Me.txtInput_10 = New System.Windows.Forms.TextBox
        Me.txtInput_9 = New System.Windows.Forms.TextBox
        Me.txtInput_8 = New System.Windows.Forms.TextBox
        Me.txtInput_6 = New System.Windows.Forms.TextBox
        Me.txtInput_3 = New System.Windows.Forms.TextBox
        Me.txtInput_4 = New System.Windows.Forms.TextBox
        Me.txtInput_5 = New System.Windows.Forms.TextBox
        Me.txtInput_0 = New System.Windows.Forms.TextBox
        Me.txtFy = New System.Windows.Forms.TextBox
        Me.lstGrade = New System.Windows.Forms.ListBox
        Me.txtInput_1 = New System.Windows.Forms.TextBox
        Me.txtInput_2 = New System.Windows.Forms.TextBox
        Me.txtInput_7 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblLine1 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblGen_3 = New System.Windows.Forms.Label
        Me.lblGen_2 = New System.Windows.Forms.Label
        Me.lblGen_1 = New System.Windows.Forms.Label
        Me.lblGen_0 = New System.Windows.Forms.Label
        Me.lblGen_4 = New System.Windows.Forms.Label
        Me.lblGen_5 = New System.Windows.Forms.Label
        Me.lblGen_6 = New System.Windows.Forms.Label
        Me._lblGen_7 = New System.Windows.Forms.Label
        Me.lblGeneral_0 = New System.Windows.Forms.Label
        Me.lblGeneral_1 = New System.Windows.Forms.Label
        Me._lblGeneral_2 = New System.Windows.Forms.Label
        Me._lblGen_8 = New System.Windows.Forms.Label
        Me._lblGen_9 = New System.Windows.Forms.Label
        Me._lblGeneral_3 = New System.Windows.Forms.Label
        Me.lblGeneral_4 = New System.Windows.Forms.Label
        Me._lblGeneral_5 = New System.Windows.Forms.Label
        Me.lblGeneral_6 = New System.Windows.Forms.Label
        Me._lblGeneral_7 = New System.Windows.Forms.Label
        Me.lblSetFy = New System.Windows.Forms.Label
        Me.picSection = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me._lblGeneral_10 = New System.Windows.Forms.Label
        Me._lblGeneral_9 = New System.Windows.Forms.Label
        Me._lblGeneral_8 = New System.Windows.Forms.Label
        Me.lblShowFy = New System.Windows.Forms.Label
        Me.lblGrade = New System.Windows.Forms.Label
        Me.lblSection = New System.Windows.Forms.Label
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lstSections = New System.Windows.Forms.ListBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cmdRun = New System.Windows.Forms.Button
        Me.txtUserData_2 = New System.Windows.Forms.TextBox
        Me.txtUserData_1 = New System.Windows.Forms.TextBox
        Me.txtUserData_0 = New System.Windows.Forms.TextBox
        Me.lblAngle_2 = New System.Windows.Forms.Label
        Me.lblAngle_1 = New System.Windows.Forms.Label
        Me.lblAngle_0 = New System.Windows.Forms.Label
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.picSection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        'MainMenu1
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM, Me.mnuExit, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(721, 24)
        Me.MainMenu1.TabIndex = 126
        'mnuFileM
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExit})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "File"
        'mnuFileExit
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(92, 22)
        Me.mnuFileExit.Text = "Exit"
        'mnuPrintM
        Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
        Me.mnuPrintM.Name = "mnuPrintM"
        Me.mnuPrintM.Size = New System.Drawing.Size(83, 20)
        Me.mnuPrintM.Text = "Print output"
        'mnuPrint
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(143, 22)
        Me.mnuPrint.Text = "Print"
        'mnuPrintPreview
        Me.mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        Me.mnuPrintPreview.Size = New System.Drawing.Size(143, 22)
        Me.mnuPrintPreview.Text = "Print preview"
        'mnuExit
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(37, 20)
        Me.mnuExit.Text = "Exit"
        'mnuHelpM
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.ToolStripSeparator1, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpM.Text = "Help"
        'mnuHelp
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(152, 22)
        Me.mnuHelp.Text = "Program"
        'Frame3
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmdViewCalcs)
        Me.Frame3.Controls.Add(Me.txtOut)
        Me.Frame3.Controls.Add(Me.lblPassFail_32)
        Me.Frame3.Controls.Add(Me.lblPassFail_31)
        Me.Frame3.Controls.Add(Me.lblOut_58)
        Me.Frame3.Controls.Add(Me.lblOut_50)
        Me.Frame3.Controls.Add(Me.lblOut_65)
        Me.Frame3.Controls.Add(Me.lblOut_64)
        Me.Frame3.Controls.Add(Me.lblOut_63)
        Me.Frame3.Controls.Add(Me.lblOut_62)
        Me.Frame3.Controls.Add(Me.lblOut_61)
        Me.Frame3.Controls.Add(Me.lblOut_60)
        Me.Frame3.Controls.Add(Me.lblOut_59)
        Me.Frame3.Controls.Add(Me.lblOut_57)
        Me.Frame3.Controls.Add(Me.lblOut_56)
        Me.Frame3.Controls.Add(Me.lblOut_55)
        Me.Frame3.Controls.Add(Me.lblOut_54)
        Me.Frame3.Controls.Add(Me.lblOut_53)
        Me.Frame3.Controls.Add(Me.lblOut_52)
        Me.Frame3.Controls.Add(Me.lblOut_51)
        Me.Frame3.Controls.Add(Me.lblOut_49)
        Me.Frame3.Controls.Add(Me._lblGeneral_12)
        Me.Frame3.Controls.Add(Me._lblGeneral_13)
        Me.Frame3.Controls.Add(Me.lblResults_0)
        Me.Frame3.Controls.Add(Me.lblGeneral_14)
        Me.Frame3.Controls.Add(Me.lblError)
        Me.Frame3.Controls.Add(Me.lblOut_11)
        Me.Frame3.Controls.Add(Me.lblOut_12)
        Me.Frame3.Controls.Add(Me.lblOut_13)
        Me.Frame3.Controls.Add(Me.lblOut_14)
        Me.Frame3.Controls.Add(Me.lblOut_15)
        Me.Frame3.Controls.Add(Me.lblOut_16)
        Me.Frame3.Controls.Add(Me.lblOut_17)
        Me.Frame3.Controls.Add(Me.lblOut_18)
        Me.Frame3.Controls.Add(Me.lblOut_20)
        Me.Frame3.Controls.Add(Me.lblOut_21)
        Me.Frame3.Controls.Add(Me.lblOut_22)
        Me.Frame3.Controls.Add(Me.lblOut_23)
        Me.Frame3.Controls.Add(Me.lblOut_24)
        Me.Frame3.Controls.Add(Me.lblOut_25)
        Me.Frame3.Controls.Add(Me.lblOut_26)
        Me.Frame3.Controls.Add(Me.lblOut_19)
        Me.Frame3.Controls.Add(Me.lblOut_27)
        Me.Frame3.Controls.Add(Me.lblOut_31)
        Me.Frame3.Controls.Add(Me.lblOut_32)
        Me.Frame3.Controls.Add(Me.lblOut_33)
        Me.Frame3.Controls.Add(Me.lblOut_34)
        Me.Frame3.Controls.Add(Me.lblOut_35)
        Me.Frame3.Controls.Add(Me.lblOut_36)
        Me.Frame3.Controls.Add(Me.lblOut_37)
        Me.Frame3.Controls.Add(Me.lblOut_38)
        Me.Frame3.Controls.Add(Me.lblOut_40)
        Me.Frame3.Controls.Add(Me.lblOut_41)
        Me.Frame3.Controls.Add(Me.lblOut_42)
        Me.Frame3.Controls.Add(Me.lblOut_43)
        Me.Frame3.Controls.Add(Me.lblOut_44)
        Me.Frame3.Controls.Add(Me.lblOut_45)
        Me.Frame3.Controls.Add(Me.lblOut_46)
        Me.Frame3.Controls.Add(Me.lblOut_39)
        Me.Frame3.Controls.Add(Me.lblOut_47)
        Me.Frame3.Controls.Add(Me.lblPassFail_11)
        Me.Frame3.Controls.Add(Me.lblPassFail_12)
        Me.Frame3.Controls.Add(Me.lblPassFail_21)
        Me.Frame3.Controls.Add(Me.lblPassFail_22)
        Me.Frame3.Controls.Add(Me.lblPassFail_0)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(440, 30)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(270, 475)
        Me.Frame3.TabIndex = 52
        Me.Frame3.TabStop = False
        Me.Frame3.Text = " Code check results "
        'cmdViewCalcs
        Me.cmdViewCalcs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewCalcs.Location = New System.Drawing.Point(10, 448)
        Me.cmdViewCalcs.Name = "cmdViewCalcs"
        Me.cmdViewCalcs.Size = New System.Drawing.Size(237, 22)
        Me.cmdViewCalcs.TabIndex = 121
        Me.cmdViewCalcs.Text = "View calculation details"
        Me.cmdViewCalcs.UseVisualStyleBackColor = True
        'txtOut
        Me.txtOut.AcceptsReturn = True
        Me.txtOut.BackColor = System.Drawing.SystemColors.Window
        Me.txtOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOut.Location = New System.Drawing.Point(9, 287)
        Me.txtOut.MaxLength = 0
        Me.txtOut.Multiline = True
        Me.txtOut.Name = "txtOut"
        Me.txtOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOut.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOut.Size = New System.Drawing.Size(256, 156)
        Me.txtOut.TabIndex = 54
        Me.txtOut.Text = "Text1"
        'lblPassFail_32
        Me.lblPassFail_32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPassFail_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail_32.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_32.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_32.Location = New System.Drawing.Point(234, 243)
        Me.lblPassFail_32.Name = "lblPassFail_32"
        Me.lblPassFail_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_32.Size = New System.Drawing.Size(13, 13)
        Me.lblPassFail_32.TabIndex = 120
        Me.lblPassFail_32.Text = " "
        Me.lblPassFail_32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblPassFail_31
        Me.lblPassFail_31.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPassFail_31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail_31.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_31.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_31.Location = New System.Drawing.Point(234, 225)
        Me.lblPassFail_31.Name = "lblPassFail_31"
        Me.lblPassFail_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_31.Size = New System.Drawing.Size(13, 13)
        Me.lblPassFail_31.TabIndex = 119
        Me.lblPassFail_31.Text = " "
        Me.lblPassFail_31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblOut_58
        Me.lblOut_58.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_58.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_58.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_58.Location = New System.Drawing.Point(12, 243)
        Me.lblOut_58.Name = "lblOut_58"
        Me.lblOut_58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_58.Size = New System.Drawing.Size(36, 16)
        Me.lblOut_58.TabIndex = 118
        Me.lblOut_58.Text = " "
        'lblOut_50
        Me.lblOut_50.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_50.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_50.Location = New System.Drawing.Point(12, 225)
        Me.lblOut_50.Name = "lblOut_50"
        Me.lblOut_50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_50.Size = New System.Drawing.Size(36, 16)
        Me.lblOut_50.TabIndex = 117
        Me.lblOut_50.Text = "(H2-1)"
        'lblOut_65
        Me.lblOut_65.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_65.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_65.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_65.Location = New System.Drawing.Point(198, 243)
        Me.lblOut_65.Name = "lblOut_65"
        Me.lblOut_65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_65.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_65.TabIndex = 116
        Me.lblOut_65.Text = " "
        'lblOut_64
        Me.lblOut_64.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_64.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_64.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_64.Location = New System.Drawing.Point(186, 243)
        Me.lblOut_64.Name = "lblOut_64"
        Me.lblOut_64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_64.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_64.TabIndex = 115
        Me.lblOut_64.Text = "="
        'lblOut_63
        Me.lblOut_63.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_63.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_63.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_63.Location = New System.Drawing.Point(150, 243)
        Me.lblOut_63.Name = "lblOut_63"
        Me.lblOut_63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_63.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_63.TabIndex = 114
        Me.lblOut_63.Text = " "
        'lblOut_62
        Me.lblOut_62.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_62.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_62.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_62.Location = New System.Drawing.Point(135, 243)
        Me.lblOut_62.Name = "lblOut_62"
        Me.lblOut_62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_62.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_62.TabIndex = 113
        Me.lblOut_62.Text = "+"
        'lblOut_61
        Me.lblOut_61.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_61.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_61.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_61.Location = New System.Drawing.Point(99, 243)
        Me.lblOut_61.Name = "lblOut_61"
        Me.lblOut_61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_61.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_61.TabIndex = 112
        Me.lblOut_61.Text = " "
        'lblOut_60
        Me.lblOut_60.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_60.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_60.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_60.Location = New System.Drawing.Point(86, 243)
        Me.lblOut_60.Name = "lblOut_60"
        Me.lblOut_60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_60.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_60.TabIndex = 111
        Me.lblOut_60.Text = "+"
        'lblOut_59
        Me.lblOut_59.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_59.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_59.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_59.Location = New System.Drawing.Point(50, 243)
        Me.lblOut_59.Name = "lblOut_59"
        Me.lblOut_59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_59.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_59.TabIndex = 110
        Me.lblOut_59.Text = " "
        'lblOut_57
        Me.lblOut_57.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_57.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_57.Location = New System.Drawing.Point(198, 225)
        Me.lblOut_57.Name = "lblOut_57"
        Me.lblOut_57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_57.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_57.TabIndex = 109
        Me.lblOut_57.Text = " "
        'lblOut_56
        Me.lblOut_56.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_56.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_56.Location = New System.Drawing.Point(186, 225)
        Me.lblOut_56.Name = "lblOut_56"
        Me.lblOut_56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_56.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_56.TabIndex = 108
        Me.lblOut_56.Text = "="
        'lblOut_55
        Me.lblOut_55.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_55.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_55.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_55.Location = New System.Drawing.Point(150, 225)
        Me.lblOut_55.Name = "lblOut_55"
        Me.lblOut_55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_55.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_55.TabIndex = 107
        Me.lblOut_55.Text = " "
        'lblOut_54
        Me.lblOut_54.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_54.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_54.Location = New System.Drawing.Point(135, 225)
        Me.lblOut_54.Name = "lblOut_54"
        Me.lblOut_54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_54.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_54.TabIndex = 106
        Me.lblOut_54.Text = "+"
        'lblOut_53
        Me.lblOut_53.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_53.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_53.Location = New System.Drawing.Point(99, 225)
        Me.lblOut_53.Name = "lblOut_53"
        Me.lblOut_53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_53.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_53.TabIndex = 105
        Me.lblOut_53.Text = " "
        'lblOut_52
        Me.lblOut_52.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_52.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_52.Location = New System.Drawing.Point(86, 225)
        Me.lblOut_52.Name = "lblOut_52"
        Me.lblOut_52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_52.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_52.TabIndex = 104
        Me.lblOut_52.Text = "+"
        'lblOut_51
        Me.lblOut_51.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_51.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_51.Location = New System.Drawing.Point(50, 225)
        Me.lblOut_51.Name = "lblOut_51"
        Me.lblOut_51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_51.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_51.TabIndex = 103
        Me.lblOut_51.Text = " "
        'lblOut_49
        Me.lblOut_49.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_49.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_49.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_49.Location = New System.Drawing.Point(12, 207)
        Me.lblOut_49.Name = "lblOut_49"
        Me.lblOut_49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_49.Size = New System.Drawing.Size(52, 16)
        Me.lblOut_49.TabIndex = 102
        Me.lblOut_49.Text = "Point 3"
        '_lblGeneral_12
        Me._lblGeneral_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_12.Location = New System.Drawing.Point(13, 25)
        Me._lblGeneral_12.Name = "_lblGeneral_12"
        Me._lblGeneral_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_12.Size = New System.Drawing.Size(252, 15)
        Me._lblGeneral_12.TabIndex = 98
        Me._lblGeneral_12.Text = "Shear, in Y direction. fv=Shear/(area of long leg)"
        '_lblGeneral_13
        Me._lblGeneral_13.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_13.Location = New System.Drawing.Point(13, 43)
        Me._lblGeneral_13.Name = "_lblGeneral_13"
        Me._lblGeneral_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_13.Size = New System.Drawing.Size(37, 17)
        Me._lblGeneral_13.TabIndex = 97
        Me._lblGeneral_13.Text = "fv/Fv"
        'lblResults_0
        Me.lblResults_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblResults_0.Location = New System.Drawing.Point(53, 43)
        Me.lblResults_0.Name = "lblResults_0"
        Me.lblResults_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_0.Size = New System.Drawing.Size(45, 17)
        Me.lblResults_0.TabIndex = 96
        Me.lblResults_0.Text = "0"
        'lblGeneral_14
        Me.lblGeneral_14.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_14.Location = New System.Drawing.Point(13, 67)
        Me.lblGeneral_14.Name = "lblGeneral_14"
        Me.lblGeneral_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_14.Size = New System.Drawing.Size(202, 18)
        Me.lblGeneral_14.TabIndex = 95
        Me.lblGeneral_14.Text = "Chapter H (using w, z for x, y)"
        'lblError
        Me.lblError.BackColor = System.Drawing.SystemColors.Control
        Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.Color.White
        Me.lblError.Location = New System.Drawing.Point(12, 264)
        Me.lblError.Name = "lblError"
        Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblError.Size = New System.Drawing.Size(230, 19)
        Me.lblError.TabIndex = 94
        Me.lblError.Text = " "
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblOut_11
        Me.lblOut_11.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_11.Location = New System.Drawing.Point(12, 88)
        Me.lblOut_11.Name = "lblOut_11"
        Me.lblOut_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_11.Size = New System.Drawing.Size(52, 16)
        Me.lblOut_11.TabIndex = 93
        Me.lblOut_11.Text = "Point 1"
        'lblOut_12
        Me.lblOut_12.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_12.Location = New System.Drawing.Point(50, 106)
        Me.lblOut_12.Name = "lblOut_12"
        Me.lblOut_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_12.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_12.TabIndex = 92
        Me.lblOut_12.Text = " "
        'lblOut_13
        Me.lblOut_13.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_13.Location = New System.Drawing.Point(86, 106)
        Me.lblOut_13.Name = "lblOut_13"
        Me.lblOut_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_13.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_13.TabIndex = 91
        Me.lblOut_13.Text = "+"
        'lblOut_14
        Me.lblOut_14.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_14.Location = New System.Drawing.Point(99, 106)
        Me.lblOut_14.Name = "lblOut_14"
        Me.lblOut_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_14.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_14.TabIndex = 90
        Me.lblOut_14.Text = " "
        'lblOut_15
        Me.lblOut_15.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_15.Location = New System.Drawing.Point(135, 106)
        Me.lblOut_15.Name = "lblOut_15"
        Me.lblOut_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_15.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_15.TabIndex = 89
        Me.lblOut_15.Text = "+"
        'lblOut_16
        Me.lblOut_16.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_16.Location = New System.Drawing.Point(150, 106)
        Me.lblOut_16.Name = "lblOut_16"
        Me.lblOut_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_16.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_16.TabIndex = 88
        Me.lblOut_16.Text = " "
        'lblOut_17
        Me.lblOut_17.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_17.Location = New System.Drawing.Point(186, 106)
        Me.lblOut_17.Name = "lblOut_17"
        Me.lblOut_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_17.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_17.TabIndex = 87
        Me.lblOut_17.Text = "="
        'lblOut_18
        Me.lblOut_18.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_18.Location = New System.Drawing.Point(198, 106)
        Me.lblOut_18.Name = "lblOut_18"
        Me.lblOut_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_18.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_18.TabIndex = 86
        Me.lblOut_18.Text = " "
        'lblOut_20
        Me.lblOut_20.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_20.Location = New System.Drawing.Point(50, 124)
        Me.lblOut_20.Name = "lblOut_20"
        Me.lblOut_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_20.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_20.TabIndex = 85
        Me.lblOut_20.Text = " "
        'lblOut_21
        Me.lblOut_21.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_21.Location = New System.Drawing.Point(86, 124)
        Me.lblOut_21.Name = "lblOut_21"
        Me.lblOut_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_21.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_21.TabIndex = 84
        Me.lblOut_21.Text = "+"
        'lblOut_22
        Me.lblOut_22.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_22.Location = New System.Drawing.Point(99, 124)
        Me.lblOut_22.Name = "lblOut_22"
        Me.lblOut_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_22.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_22.TabIndex = 83
        Me.lblOut_22.Text = " "
        'lblOut_23
        Me.lblOut_23.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_23.Location = New System.Drawing.Point(135, 124)
        Me.lblOut_23.Name = "lblOut_23"
        Me.lblOut_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_23.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_23.TabIndex = 82
        Me.lblOut_23.Text = "+"
        'lblOut_24
        Me.lblOut_24.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_24.Location = New System.Drawing.Point(150, 124)
        Me.lblOut_24.Name = "lblOut_24"
        Me.lblOut_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_24.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_24.TabIndex = 81
        Me.lblOut_24.Text = " "
        'lblOut_25
        Me.lblOut_25.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_25.Location = New System.Drawing.Point(186, 124)
        Me.lblOut_25.Name = "lblOut_25"
        Me.lblOut_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_25.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_25.TabIndex = 80
        Me.lblOut_25.Text = "="
        'lblOut_26
        Me.lblOut_26.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_26.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_26.Location = New System.Drawing.Point(198, 124)
        Me.lblOut_26.Name = "lblOut_26"
        Me.lblOut_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_26.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_26.TabIndex = 79
        Me.lblOut_26.Text = " "
        'lblOut_19
        Me.lblOut_19.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_19.Location = New System.Drawing.Point(12, 106)
        Me.lblOut_19.Name = "lblOut_19"
        Me.lblOut_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_19.Size = New System.Drawing.Size(37, 16)
        Me.lblOut_19.TabIndex = 78
        Me.lblOut_19.Text = "(H2-1)"
        'lblOut_27
        Me.lblOut_27.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_27.Location = New System.Drawing.Point(12, 124)
        Me.lblOut_27.Name = "lblOut_27"
        Me.lblOut_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_27.Size = New System.Drawing.Size(36, 16)
        Me.lblOut_27.TabIndex = 77
        Me.lblOut_27.Text = " "
        'lblOut_31
        Me.lblOut_31.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_31.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_31.Location = New System.Drawing.Point(12, 148)
        Me.lblOut_31.Name = "lblOut_31"
        Me.lblOut_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_31.Size = New System.Drawing.Size(52, 16)
        Me.lblOut_31.TabIndex = 76
        Me.lblOut_31.Text = "Point 2"
        'lblOut_32
        Me.lblOut_32.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_32.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_32.Location = New System.Drawing.Point(50, 166)
        Me.lblOut_32.Name = "lblOut_32"
        Me.lblOut_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_32.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_32.TabIndex = 75
        Me.lblOut_32.Text = " "
        'lblOut_33
        Me.lblOut_33.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_33.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_33.Location = New System.Drawing.Point(86, 166)
        Me.lblOut_33.Name = "lblOut_33"
        Me.lblOut_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_33.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_33.TabIndex = 74
        Me.lblOut_33.Text = "+"
        'lblOut_34
        Me.lblOut_34.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_34.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_34.Location = New System.Drawing.Point(99, 166)
        Me.lblOut_34.Name = "lblOut_34"
        Me.lblOut_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_34.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_34.TabIndex = 73
        Me.lblOut_34.Text = " "
        'lblOut_35
        Me.lblOut_35.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_35.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_35.Location = New System.Drawing.Point(135, 166)
        Me.lblOut_35.Name = "lblOut_35"
        Me.lblOut_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_35.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_35.TabIndex = 72
        Me.lblOut_35.Text = "+"
        'lblOut_36
        Me.lblOut_36.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_36.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_36.Location = New System.Drawing.Point(150, 166)
        Me.lblOut_36.Name = "lblOut_36"
        Me.lblOut_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_36.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_36.TabIndex = 71
        Me.lblOut_36.Text = " "
        'lblOut_37
        Me.lblOut_37.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_37.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_37.Location = New System.Drawing.Point(186, 166)
        Me.lblOut_37.Name = "lblOut_37"
        Me.lblOut_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_37.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_37.TabIndex = 70
        Me.lblOut_37.Text = "="
        'lblOut_38
        Me.lblOut_38.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_38.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_38.Location = New System.Drawing.Point(198, 166)
        Me.lblOut_38.Name = "lblOut_38"
        Me.lblOut_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_38.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_38.TabIndex = 69
        Me.lblOut_38.Text = " "
        'lblOut_40
        Me.lblOut_40.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_40.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_40.Location = New System.Drawing.Point(50, 184)
        Me.lblOut_40.Name = "lblOut_40"
        Me.lblOut_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_40.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_40.TabIndex = 68
        Me.lblOut_40.Text = " "
        'lblOut_41
        Me.lblOut_41.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_41.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_41.Location = New System.Drawing.Point(86, 184)
        Me.lblOut_41.Name = "lblOut_41"
        Me.lblOut_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_41.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_41.TabIndex = 67
        Me.lblOut_41.Text = "+"
        'lblOut_42
        Me.lblOut_42.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_42.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_42.Location = New System.Drawing.Point(99, 184)
        Me.lblOut_42.Name = "lblOut_42"
        Me.lblOut_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_42.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_42.TabIndex = 66
        Me.lblOut_42.Text = " "
        'lblOut_43
        Me.lblOut_43.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_43.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_43.Location = New System.Drawing.Point(135, 184)
        Me.lblOut_43.Name = "lblOut_43"
        Me.lblOut_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_43.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_43.TabIndex = 65
        Me.lblOut_43.Text = "+"
        'lblOut_44
        Me.lblOut_44.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_44.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_44.Location = New System.Drawing.Point(150, 184)
        Me.lblOut_44.Name = "lblOut_44"
        Me.lblOut_44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_44.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_44.TabIndex = 64
        Me.lblOut_44.Text = " "
        'lblOut_45
        Me.lblOut_45.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_45.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_45.Location = New System.Drawing.Point(186, 184)
        Me.lblOut_45.Name = "lblOut_45"
        Me.lblOut_45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_45.Size = New System.Drawing.Size(10, 16)
        Me.lblOut_45.TabIndex = 63
        Me.lblOut_45.Text = "="
        'lblOut_46
        Me.lblOut_46.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_46.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_46.Location = New System.Drawing.Point(198, 184)
        Me.lblOut_46.Name = "lblOut_46"
        Me.lblOut_46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_46.Size = New System.Drawing.Size(33, 16)
        Me.lblOut_46.TabIndex = 62
        Me.lblOut_46.Text = " "
        'lblOut_39
        Me.lblOut_39.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_39.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_39.Location = New System.Drawing.Point(12, 166)
        Me.lblOut_39.Name = "lblOut_39"
        Me.lblOut_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_39.Size = New System.Drawing.Size(37, 16)
        Me.lblOut_39.TabIndex = 61
        Me.lblOut_39.Text = "(H2-1)"
        'lblOut_47
        Me.lblOut_47.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_47.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_47.Location = New System.Drawing.Point(12, 184)
        Me.lblOut_47.Name = "lblOut_47"
        Me.lblOut_47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_47.Size = New System.Drawing.Size(37, 16)
        Me.lblOut_47.TabIndex = 60
        Me.lblOut_47.Text = " "
        'lblPassFail_11
        Me.lblPassFail_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPassFail_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_11.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_11.Location = New System.Drawing.Point(234, 106)
        Me.lblPassFail_11.Name = "lblPassFail_11"
        Me.lblPassFail_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_11.Size = New System.Drawing.Size(13, 13)
        Me.lblPassFail_11.TabIndex = 59
        Me.lblPassFail_11.Text = " "
        Me.lblPassFail_11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblPassFail_12
        Me.lblPassFail_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPassFail_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_12.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_12.Location = New System.Drawing.Point(234, 124)
        Me.lblPassFail_12.Name = "lblPassFail_12"
        Me.lblPassFail_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_12.Size = New System.Drawing.Size(13, 13)
        Me.lblPassFail_12.TabIndex = 58
        Me.lblPassFail_12.Text = " "
        Me.lblPassFail_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblPassFail_21
        Me.lblPassFail_21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPassFail_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_21.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_21.Location = New System.Drawing.Point(234, 166)
        Me.lblPassFail_21.Name = "lblPassFail_21"
        Me.lblPassFail_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_21.Size = New System.Drawing.Size(13, 13)
        Me.lblPassFail_21.TabIndex = 57
        Me.lblPassFail_21.Text = " "
        Me.lblPassFail_21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblPassFail_22
        Me.lblPassFail_22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPassFail_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_22.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_22.Location = New System.Drawing.Point(234, 184)
        Me.lblPassFail_22.Name = "lblPassFail_22"
        Me.lblPassFail_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_22.Size = New System.Drawing.Size(13, 13)
        Me.lblPassFail_22.TabIndex = 56
        Me.lblPassFail_22.Text = " "
        Me.lblPassFail_22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblPassFail_0
        Me.lblPassFail_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPassFail_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_0.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_0.Location = New System.Drawing.Point(234, 46)
        Me.lblPassFail_0.Name = "lblPassFail_0"
        Me.lblPassFail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_0.Size = New System.Drawing.Size(13, 13)
        Me.lblPassFail_0.TabIndex = 55
        Me.lblPassFail_0.Text = " "
        Me.lblPassFail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Frame1
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optUnits_0)
        Me.Frame1.Controls.Add(Me.optUnits_1)
        Me.Frame1.Controls.Add(Me.txtInput_10)
        Me.Frame1.Controls.Add(Me.txtInput_9)
        Me.Frame1.Controls.Add(Me.txtInput_8)
        Me.Frame1.Controls.Add(Me.txtInput_6)
        Me.Frame1.Controls.Add(Me.txtInput_3)
        Me.Frame1.Controls.Add(Me.txtInput_4)
        Me.Frame1.Controls.Add(Me.txtInput_5)
        Me.Frame1.Controls.Add(Me.txtInput_0)
        Me.Frame1.Controls.Add(Me.txtFy)
        Me.Frame1.Controls.Add(Me.lstGrade)
        Me.Frame1.Controls.Add(Me.txtInput_1)
        Me.Frame1.Controls.Add(Me.txtInput_2)
        Me.Frame1.Controls.Add(Me.txtInput_7)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.lblLine1)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.lblGen_3)
        Me.Frame1.Controls.Add(Me.lblGen_2)
        Me.Frame1.Controls.Add(Me.lblGen_1)
        Me.Frame1.Controls.Add(Me.lblGen_0)
        Me.Frame1.Controls.Add(Me.lblGen_4)
        Me.Frame1.Controls.Add(Me.lblGen_5)
        Me.Frame1.Controls.Add(Me.lblGen_6)
        Me.Frame1.Controls.Add(Me._lblGen_7)
        Me.Frame1.Controls.Add(Me.lblGeneral_0)
        Me.Frame1.Controls.Add(Me.lblGeneral_1)
        Me.Frame1.Controls.Add(Me._lblGeneral_2)
        Me.Frame1.Controls.Add(Me._lblGen_8)
        Me.Frame1.Controls.Add(Me._lblGen_9)
        Me.Frame1.Controls.Add(Me._lblGeneral_3)
        Me.Frame1.Controls.Add(Me.lblGeneral_4)
        Me.Frame1.Controls.Add(Me._lblGeneral_5)
        Me.Frame1.Controls.Add(Me.lblGeneral_6)
        Me.Frame1.Controls.Add(Me._lblGeneral_7)
        Me.Frame1.Controls.Add(Me.lblSetFy)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 30)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(235, 475)
        Me.Frame1.TabIndex = 30
        Me.Frame1.TabStop = False
        Me.Frame1.Text = " General Data  "
        'optUnits_0
        Me.optUnits_0.BackColor = System.Drawing.SystemColors.Control
        Me.optUnits_0.Checked = True
        Me.optUnits_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnits_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnits_0.Location = New System.Drawing.Point(45, 15)
        Me.optUnits_0.Name = "optUnits_0"
        Me.optUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnits_0.Size = New System.Drawing.Size(130, 20)
        Me.optUnits_0.TabIndex = 100
        Me.optUnits_0.TabStop = True
        Me.optUnits_0.Text = "US (kips, inches)"
        Me.optUnits_0.UseVisualStyleBackColor = False
        'optUnits_1
        Me.optUnits_1.BackColor = System.Drawing.SystemColors.Control
        Me.optUnits_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnits_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnits_1.Location = New System.Drawing.Point(45, 33)
        Me.optUnits_1.Name = "optUnits_1"
        Me.optUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnits_1.Size = New System.Drawing.Size(151, 17)
        Me.optUnits_1.TabIndex = 99
        Me.optUnits_1.TabStop = True
        Me.optUnits_1.Text = "SI (mm, MPa, kN, kNm)"
        Me.optUnits_1.UseVisualStyleBackColor = False
        'txtInput_10
        Me.txtInput_10.AcceptsReturn = True
        Me.txtInput_10.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_10.Location = New System.Drawing.Point(156, 432)
        Me.txtInput_10.MaxLength = 0
        Me.txtInput_10.Name = "txtInput_10"
        Me.txtInput_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_10.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_10.TabIndex = 10
        'txtInput_9
        Me.txtInput_9.AcceptsReturn = True
        Me.txtInput_9.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_9.Location = New System.Drawing.Point(156, 387)
        Me.txtInput_9.MaxLength = 0
        Me.txtInput_9.Name = "txtInput_9"
        Me.txtInput_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_9.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_9.TabIndex = 9
        'txtInput_8
        Me.txtInput_8.AcceptsReturn = True
        Me.txtInput_8.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_8.Location = New System.Drawing.Point(156, 343)
        Me.txtInput_8.MaxLength = 0
        Me.txtInput_8.Name = "txtInput_8"
        Me.txtInput_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_8.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_8.TabIndex = 8
        'txtInput_6
        Me.txtInput_6.AcceptsReturn = True
        Me.txtInput_6.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_6.Location = New System.Drawing.Point(156, 259)
        Me.txtInput_6.MaxLength = 0
        Me.txtInput_6.Name = "txtInput_6"
        Me.txtInput_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_6.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_6.TabIndex = 6
        Me.txtInput_6.Text = "1.0"
        'txtInput_3
        Me.txtInput_3.AcceptsReturn = True
        Me.txtInput_3.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_3.Location = New System.Drawing.Point(156, 193)
        Me.txtInput_3.MaxLength = 0
        Me.txtInput_3.Name = "txtInput_3"
        Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_3.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_3.TabIndex = 3
        'txtInput_4
        Me.txtInput_4.AcceptsReturn = True
        Me.txtInput_4.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_4.Location = New System.Drawing.Point(156, 213)
        Me.txtInput_4.MaxLength = 0
        Me.txtInput_4.Name = "txtInput_4"
        Me.txtInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_4.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_4.TabIndex = 4
        'txtInput_5
        Me.txtInput_5.AcceptsReturn = True
        Me.txtInput_5.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_5.Location = New System.Drawing.Point(156, 233)
        Me.txtInput_5.MaxLength = 0
        Me.txtInput_5.Name = "txtInput_5"
        Me.txtInput_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_5.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_5.TabIndex = 5
        'txtInput_0
        Me.txtInput_0.AcceptsReturn = True
        Me.txtInput_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_0.Location = New System.Drawing.Point(34, 143)
        Me.txtInput_0.MaxLength = 0
        Me.txtInput_0.Name = "txtInput_0"
        Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_0.Size = New System.Drawing.Size(33, 20)
        Me.txtInput_0.TabIndex = 2
        Me.txtInput_0.Text = "1"
        'txtFy
        Me.txtFy.AcceptsReturn = True
        Me.txtFy.BackColor = System.Drawing.SystemColors.Window
        Me.txtFy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFy.Location = New System.Drawing.Point(168, 98)
        Me.txtFy.MaxLength = 0
        Me.txtFy.Name = "txtFy"
        Me.txtFy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFy.Size = New System.Drawing.Size(49, 20)
        Me.txtFy.TabIndex = 32
        'lstGrade
        Me.lstGrade.BackColor = System.Drawing.SystemColors.Window
        Me.lstGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstGrade.Location = New System.Drawing.Point(137, 60)
        Me.lstGrade.Name = "lstGrade"
        Me.lstGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstGrade.Size = New System.Drawing.Size(82, 30)
        Me.lstGrade.TabIndex = 31
        'txtInput_1
        Me.txtInput_1.AcceptsReturn = True
        Me.txtInput_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_1.Location = New System.Drawing.Point(110, 143)
        Me.txtInput_1.MaxLength = 0
        Me.txtInput_1.Name = "txtInput_1"
        Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_1.Size = New System.Drawing.Size(33, 20)
        Me.txtInput_1.TabIndex = 1
        Me.txtInput_1.Text = "1"
        'txtInput_2
        Me.txtInput_2.AcceptsReturn = True
        Me.txtInput_2.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_2.Location = New System.Drawing.Point(181, 143)
        Me.txtInput_2.MaxLength = 0
        Me.txtInput_2.Name = "txtInput_2"
        Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_2.Size = New System.Drawing.Size(37, 20)
        Me.txtInput_2.TabIndex = 0
        Me.txtInput_2.Text = "1"
        'txtInput_7
        Me.txtInput_7.AcceptsReturn = True
        Me.txtInput_7.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_7.Location = New System.Drawing.Point(156, 309)
        Me.txtInput_7.MaxLength = 0
        Me.txtInput_7.Name = "txtInput_7"
        Me.txtInput_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_7.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_7.TabIndex = 7
        'Label4
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(9, 282)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(216, 2)
        Me.Label4.TabIndex = 124
        Me.Label4.Text = "Label2"
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(9, 165)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(216, 2)
        Me.Label3.TabIndex = 123
        Me.Label3.Text = "Label2"
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(216, 2)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "Label2"
        'lblLine1
        Me.lblLine1.BackColor = System.Drawing.Color.Black
        Me.lblLine1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLine1.Location = New System.Drawing.Point(9, 54)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine1.Size = New System.Drawing.Size(216, 2)
        Me.lblLine1.TabIndex = 121
        Me.lblLine1.Text = "Label2"
        'Label1
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(67, 19)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Units"
        'lblGen_3
        Me.lblGen_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_3.Location = New System.Drawing.Point(18, 432)
        Me.lblGen_3.Name = "lblGen_3"
        Me.lblGen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_3.Size = New System.Drawing.Size(132, 18)
        Me.lblGen_3.TabIndex = 51
        Me.lblGen_3.Text = "Shear                     (kN)"
        'lblGen_2
        Me.lblGen_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_2.Location = New System.Drawing.Point(14, 387)
        Me.lblGen_2.Name = "lblGen_2"
        Me.lblGen_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_2.Size = New System.Drawing.Size(136, 18)
        Me.lblGen_2.TabIndex = 50
        Me.lblGen_2.Text = "My-y                       (kNm)"
        'lblGen_1
        Me.lblGen_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_1.Location = New System.Drawing.Point(14, 343)
        Me.lblGen_1.Name = "lblGen_1"
        Me.lblGen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_1.Size = New System.Drawing.Size(141, 17)
        Me.lblGen_1.TabIndex = 49
        Me.lblGen_1.Text = "M x-x                       (kNm)"
        'lblGen_0
        Me.lblGen_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_0.Location = New System.Drawing.Point(14, 309)
        Me.lblGen_0.Name = "lblGen_0"
        Me.lblGen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_0.Size = New System.Drawing.Size(136, 29)
        Me.lblGen_0.TabIndex = 48
        Me.lblGen_0.Text = "Axial load                   (kN)     compression is +ve"
        'lblGen_4
        Me.lblGen_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_4.Location = New System.Drawing.Point(14, 193)
        Me.lblGen_4.Name = "lblGen_4"
        Me.lblGen_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_4.Size = New System.Drawing.Size(131, 17)
        Me.lblGen_4.TabIndex = 47
        Me.lblGen_4.Text = "Lb beam comp. buckling"
        'lblGen_5
        Me.lblGen_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_5.Location = New System.Drawing.Point(14, 213)
        Me.lblGen_5.Name = "lblGen_5"
        Me.lblGen_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_5.Size = New System.Drawing.Size(131, 17)
        Me.lblGen_5.TabIndex = 46
        Me.lblGen_5.Text = "Column w-w buckling"
        'lblGen_6
        Me.lblGen_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_6.Location = New System.Drawing.Point(14, 233)
        Me.lblGen_6.Name = "lblGen_6"
        Me.lblGen_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_6.Size = New System.Drawing.Size(131, 17)
        Me.lblGen_6.TabIndex = 45
        Me.lblGen_6.Text = "Column z-z buckling"
        '_lblGen_7
        Me._lblGen_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_7.Location = New System.Drawing.Point(10, 146)
        Me._lblGen_7.Name = "_lblGen_7"
        Me._lblGen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_7.Size = New System.Drawing.Size(25, 17)
        Me._lblGen_7.TabIndex = 44
        Me._lblGen_7.Text = "Cb"
        'lblGeneral_0
        Me.lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_0.Location = New System.Drawing.Point(14, 363)
        Me.lblGeneral_0.Name = "lblGeneral_0"
        Me.lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_0.Size = New System.Drawing.Size(181, 18)
        Me.lblGeneral_0.TabIndex = 43
        Me.lblGeneral_0.Text = "+ve Mx puts point 1 in tension"
        'lblGeneral_1
        Me.lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_1.Location = New System.Drawing.Point(14, 407)
        Me.lblGeneral_1.Name = "lblGeneral_1"
        Me.lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_1.Size = New System.Drawing.Size(186, 18)
        Me.lblGeneral_1.TabIndex = 42
        Me.lblGeneral_1.Text = "+ve My puts point 1 in tension"
        '_lblGeneral_2
        Me._lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_2.Location = New System.Drawing.Point(14, 65)
        Me._lblGeneral_2.Name = "_lblGeneral_2"
        Me._lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_2.Size = New System.Drawing.Size(101, 17)
        Me._lblGeneral_2.TabIndex = 41
        Me._lblGeneral_2.Text = "Steel grade "
        '_lblGen_8
        Me._lblGen_8.AutoSize = True
        Me._lblGen_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_8.Location = New System.Drawing.Point(73, 146)
        Me._lblGen_8.Name = "_lblGen_8"
        Me._lblGen_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_8.Size = New System.Drawing.Size(30, 13)
        Me._lblGen_8.TabIndex = 40
        Me._lblGen_8.Text = "Cmw"
        '_lblGen_9
        Me._lblGen_9.AutoSize = True
        Me._lblGen_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_9.Location = New System.Drawing.Point(149, 146)
        Me._lblGen_9.Name = "_lblGen_9"
        Me._lblGen_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_9.Size = New System.Drawing.Size(27, 13)
        Me._lblGen_9.TabIndex = 39
        Me._lblGen_9.Text = "Cmz"
        '_lblGeneral_3
        Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_3.Location = New System.Drawing.Point(14, 82)
        Me._lblGeneral_3.Name = "_lblGeneral_3"
        Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_3.Size = New System.Drawing.Size(41, 13)
        Me._lblGeneral_3.TabIndex = 38
        Me._lblGeneral_3.Text = "OR"
        'lblGeneral_4
        Me.lblGeneral_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_4.Location = New System.Drawing.Point(10, 259)
        Me.lblGeneral_4.Name = "lblGeneral_4"
        Me.lblGeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_4.Size = New System.Drawing.Size(140, 16)
        Me.lblGeneral_4.TabIndex = 37
        Me.lblGeneral_4.Text = "Allowable stress factor"
        '_lblGeneral_5
        Me._lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_5.Location = New System.Drawing.Point(7, 123)
        Me._lblGeneral_5.Name = "_lblGeneral_5"
        Me._lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_5.Size = New System.Drawing.Size(113, 17)
        Me._lblGeneral_5.TabIndex = 36
        Me._lblGeneral_5.Text = "Moment modifiers"
        'lblGeneral_6
        Me.lblGeneral_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_6.Location = New System.Drawing.Point(7, 173)
        Me.lblGeneral_6.Name = "lblGeneral_6"
        Me.lblGeneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_6.Size = New System.Drawing.Size(181, 17)
        Me.lblGeneral_6.TabIndex = 35
        Me.lblGeneral_6.Text = "Effective lengths (mm)"
        '_lblGeneral_7
        Me._lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_7.Location = New System.Drawing.Point(6, 287)
        Me._lblGeneral_7.Name = "_lblGeneral_7"
        Me._lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_7.Size = New System.Drawing.Size(113, 17)
        Me._lblGeneral_7.TabIndex = 34
        Me._lblGeneral_7.Text = "Design loads"
        'lblSetFy
        Me.lblSetFy.BackColor = System.Drawing.SystemColors.Control
        Me.lblSetFy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSetFy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetFy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSetFy.Location = New System.Drawing.Point(14, 100)
        Me.lblSetFy.Name = "lblSetFy"
        Me.lblSetFy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSetFy.Size = New System.Drawing.Size(156, 15)
        Me.lblSetFy.TabIndex = 33
        Me.lblSetFy.Text = "Set Fy yourself (MPa)"
        'picSection
        Me.picSection.BackColor = System.Drawing.Color.White
        Me.picSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.picSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picSection.Image = CType(resources.GetObject("picSection.Image"), System.Drawing.Image)
        Me.picSection.Location = New System.Drawing.Point(246, 296)
        Me.picSection.Name = "picSection"
        Me.picSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picSection.Size = New System.Drawing.Size(156, 201)
        Me.picSection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSection.TabIndex = 20
        Me.picSection.TabStop = False
        'Label5
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(238, 286)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(166, 2)
        Me.Label5.TabIndex = 125
        Me.Label5.Text = "Label2"
        '_lblGeneral_10
        Me._lblGeneral_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_10.Location = New System.Drawing.Point(238, 243)
        Me._lblGeneral_10.Name = "_lblGeneral_10"
        Me._lblGeneral_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_10.Size = New System.Drawing.Size(50, 17)
        Me._lblGeneral_10.TabIndex = 29
        Me._lblGeneral_10.Text = "Section"
        '_lblGeneral_9
        Me._lblGeneral_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_9.Location = New System.Drawing.Point(238, 266)
        Me._lblGeneral_9.Name = "_lblGeneral_9"
        Me._lblGeneral_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_9.Size = New System.Drawing.Size(41, 14)
        Me._lblGeneral_9.TabIndex = 28
        Me._lblGeneral_9.Text = "Grade"
        '_lblGeneral_8
        Me._lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_8.Location = New System.Drawing.Point(340, 266)
        Me._lblGeneral_8.Name = "_lblGeneral_8"
        Me._lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_8.Size = New System.Drawing.Size(23, 14)
        Me._lblGeneral_8.TabIndex = 27
        Me._lblGeneral_8.Text = "Fy "
        'lblShowFy
        Me.lblShowFy.BackColor = System.Drawing.SystemColors.Control
        Me.lblShowFy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShowFy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShowFy.Location = New System.Drawing.Point(370, 266)
        Me.lblShowFy.Name = "lblShowFy"
        Me.lblShowFy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShowFy.Size = New System.Drawing.Size(34, 13)
        Me.lblShowFy.TabIndex = 26
        Me.lblShowFy.Text = " "
        'lblGrade
        Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGrade.Location = New System.Drawing.Point(283, 266)
        Me.lblGrade.Name = "lblGrade"
        Me.lblGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGrade.Size = New System.Drawing.Size(43, 13)
        Me.lblGrade.TabIndex = 25
        Me.lblGrade.Text = " "
        'lblSection
        Me.lblSection.BackColor = System.Drawing.SystemColors.Control
        Me.lblSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSection.Location = New System.Drawing.Point(289, 243)
        Me.lblSection.Name = "lblSection"
        Me.lblSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSection.Size = New System.Drawing.Size(115, 16)
        Me.lblSection.TabIndex = 19
        Me.lblSection.Text = " "
        'PrintDialog1
        Me.PrintDialog1.UseEXDialog = True
        'PrintPreviewDialog1
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(239, 41)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(200, 189)
        Me.TabControl1.TabIndex = 24
        'TabPage1
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.lstSections)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(192, 163)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Standard"
        'lstSections
        Me.lstSections.FormattingEnabled = True
        Me.lstSections.Location = New System.Drawing.Point(0, 0)
        Me.lstSections.Name = "lstSections"
        Me.lstSections.Size = New System.Drawing.Size(192, 160)
        Me.lstSections.TabIndex = 128
        'TabPage2
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.cmdRun)
        Me.TabPage2.Controls.Add(Me.txtUserData_2)
        Me.TabPage2.Controls.Add(Me.txtUserData_1)
        Me.TabPage2.Controls.Add(Me.txtUserData_0)
        Me.TabPage2.Controls.Add(Me.lblAngle_2)
        Me.TabPage2.Controls.Add(Me.lblAngle_1)
        Me.TabPage2.Controls.Add(Me.lblAngle_0)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(192, 163)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "User"
        'cmdRun
        Me.cmdRun.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRun.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRun.Location = New System.Drawing.Point(53, 113)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRun.Size = New System.Drawing.Size(83, 21)
        Me.cmdRun.TabIndex = 31
        Me.cmdRun.Text = "Code check"
        Me.cmdRun.UseVisualStyleBackColor = True
        'txtUserData_2
        Me.txtUserData_2.AcceptsReturn = True
        Me.txtUserData_2.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserData_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserData_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserData_2.Location = New System.Drawing.Point(102, 72)
        Me.txtUserData_2.MaxLength = 0
        Me.txtUserData_2.Name = "txtUserData_2"
        Me.txtUserData_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserData_2.Size = New System.Drawing.Size(65, 20)
        Me.txtUserData_2.TabIndex = 27
        'txtUserData_1
        Me.txtUserData_1.AcceptsReturn = True
        Me.txtUserData_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserData_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserData_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserData_1.Location = New System.Drawing.Point(102, 50)
        Me.txtUserData_1.MaxLength = 0
        Me.txtUserData_1.Name = "txtUserData_1"
        Me.txtUserData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserData_1.Size = New System.Drawing.Size(65, 20)
        Me.txtUserData_1.TabIndex = 26
        'txtUserData_0
        Me.txtUserData_0.AcceptsReturn = True
        Me.txtUserData_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserData_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserData_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserData_0.Location = New System.Drawing.Point(102, 28)
        Me.txtUserData_0.MaxLength = 0
        Me.txtUserData_0.Name = "txtUserData_0"
        Me.txtUserData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserData_0.Size = New System.Drawing.Size(65, 20)
        Me.txtUserData_0.TabIndex = 25
        'lblAngle_2
        Me.lblAngle_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblAngle_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAngle_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAngle_2.Location = New System.Drawing.Point(26, 75)
        Me.lblAngle_2.Name = "lblAngle_2"
        Me.lblAngle_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAngle_2.Size = New System.Drawing.Size(77, 17)
        Me.lblAngle_2.TabIndex = 30
        Me.lblAngle_2.Text = "T   mm"
        'lblAngle_1
        Me.lblAngle_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblAngle_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAngle_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAngle_1.Location = New System.Drawing.Point(26, 53)
        Me.lblAngle_1.Name = "lblAngle_1"
        Me.lblAngle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAngle_1.Size = New System.Drawing.Size(77, 17)
        Me.lblAngle_1.TabIndex = 29
        Me.lblAngle_1.Text = "B (<=D) mm"
        'lblAngle_0
        Me.lblAngle_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblAngle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAngle_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAngle_0.Location = New System.Drawing.Point(26, 31)
        Me.lblAngle_0.Name = "lblAngle_0"
        Me.lblAngle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAngle_0.Size = New System.Drawing.Size(77, 17)
        Me.lblAngle_0.TabIndex = 28
        Me.lblAngle_0.Text = "D (>=B) mm"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        'mnuHelpAbout
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(152, 22)
        Me.mnuHelpAbout.Text = "About"
        'frmAngleSection
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(721, 525)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.picSection)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me._lblGeneral_10)
        Me.Controls.Add(Me._lblGeneral_9)
        Me.Controls.Add(Me._lblGeneral_8)
        Me.Controls.Add(Me.lblShowFy)
        Me.Controls.Add(Me.lblGrade)
        Me.Controls.Add(Me.lblSection)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(85, 142)
        Me.Name = "frmAngleSection"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Single angles - AISC - WSD 9th Ed"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.picSection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
