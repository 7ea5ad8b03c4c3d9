Partial Class frmMain_117
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain_117))
        _lblStructure_8.BackColor = System.Drawing.SystemColors.Control
        _lblStructure_8.Cursor = System.Windows.Forms.Cursors.Default
        _lblStructure_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblStructure_8.Location = New System.Drawing.Point(8, 99)
        Me._lblStructure_8.Name = "_lblStructure_8"
        _lblStructure_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStructure_8.Size = New System.Drawing.Size(93, 19)
        Me._lblStructure_8.TabIndex = 59
        Me._lblStructure_8.Text = "Damping          (%)"
        _lblStructure_6.BackColor = System.Drawing.SystemColors.Control
        _lblStructure_6.Cursor = System.Windows.Forms.Cursors.Default
        _lblStructure_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblStructure_6.Location = New System.Drawing.Point(8, 72)
        Me._lblStructure_6.Name = "_lblStructure_6"
        _lblStructure_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStructure_6.Size = New System.Drawing.Size(93, 19)
        Me._lblStructure_6.TabIndex = 58
        Me._lblStructure_6.Text = "Youngs E   ( MPa)"
        _lblStructure_0.BackColor = System.Drawing.SystemColors.Control
        _lblStructure_0.Cursor = System.Windows.Forms.Cursors.Default
        _lblStructure_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblStructure_0.Location = New System.Drawing.Point(8, 24)
        Me._lblStructure_0.Name = "_lblStructure_0"
        _lblStructure_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStructure_0.Size = New System.Drawing.Size(97, 17)
        Me._lblStructure_0.TabIndex = 57
        Me._lblStructure_0.Text = "Span              (mm)"
        _lblStructure_1.BackColor = System.Drawing.SystemColors.Control
        _lblStructure_1.Cursor = System.Windows.Forms.Cursors.Default
        _lblStructure_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblStructure_1.Location = New System.Drawing.Point(8, 48)
        Me._lblStructure_1.Name = "_lblStructure_1"
        _lblStructure_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStructure_1.Size = New System.Drawing.Size(97, 21)
        Me._lblStructure_1.TabIndex = 56
        Me._lblStructure_1.Text = "Total mass      (kg)"
        _lblStructure_2.BackColor = System.Drawing.SystemColors.Control
        _lblStructure_2.Cursor = System.Windows.Forms.Cursors.Default
        _lblStructure_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblStructure_2.Location = New System.Drawing.Point(9, 129)
        Me._lblStructure_2.Name = "_lblStructure_2"
        _lblStructure_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStructure_2.Size = New System.Drawing.Size(165, 28)
        Me._lblStructure_2.TabIndex = 55
        Me._lblStructure_2.Text = "NB Include the beam self weight in the Total mass."
        _frageneral_4.BackColor = System.Drawing.SystemColors.Control
        _frageneral_4.Controls.Add(optGravityEffect_2)
        _frageneral_4.Controls.Add(optGravityEffect_1)
        _frageneral_4.Controls.Add(optGravityEffect_0)
        _frageneral_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        _frageneral_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frageneral_4.Location = New System.Drawing.Point(318, 9)
        Me._frageneral_4.Name = "_frageneral_4"
        Me._frageneral_4.Padding = New System.Windows.Forms.Padding(0)
        _frageneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frageneral_4.Size = New System.Drawing.Size(126, 181)
        Me._frageneral_4.TabIndex = 46
        Me._frageneral_4.TabStop = False
        Me._frageneral_4.Text = "Blast direction "
        Me.SSTabSection.Controls.Add(Me._SSTabSection_TabPage0)
        Me.SSTabSection.Controls.Add(Me._SSTabSection_TabPage1)
        Me.SSTabSection.Controls.Add(Me._SSTabSection_TabPage2)
        SSTabSection.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTabSection.Location = New System.Drawing.Point(450, 9)
        Me.SSTabSection.Name = "SSTabSection"
        Me.SSTabSection.SelectedIndex = 1
        Me.SSTabSection.Size = New System.Drawing.Size(312, 219)
        Me.SSTabSection.TabIndex = 76
        Me._SSTabSection_TabPage0.Controls.Add(Me._frageneral_7)
        Me._SSTabSection_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTabSection_TabPage0.Name = "_SSTabSection_TabPage0"
        Me._SSTabSection_TabPage0.Size = New System.Drawing.Size(304, 193)
        Me._SSTabSection_TabPage0.TabIndex = 0
        Me._SSTabSection_TabPage0.Text = "Standard section"
        _frageneral_7.BackColor = System.Drawing.SystemColors.Control
        _frageneral_7.Controls.Add(cmdHelp_Fy)
        _frageneral_7.Controls.Add(cboSection)
        _frageneral_7.Controls.Add(lstSections)
        _frageneral_7.Controls.Add(cmdApplySectionData_0)
        _frageneral_7.Controls.Add(chkAddCoverPlate_0)
        _frageneral_7.Controls.Add(txtFy_0)
        _frageneral_7.Controls.Add(chkStrainEffects_0)
        _frageneral_7.Controls.Add(Label1)
        _frageneral_7.Controls.Add(_lblgeneral_2)
        _frageneral_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frageneral_7.Location = New System.Drawing.Point(3, 3)
        Me._frageneral_7.Name = "_frageneral_7"
        Me._frageneral_7.Padding = New System.Windows.Forms.Padding(0)
        _frageneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frageneral_7.Size = New System.Drawing.Size(288, 178)
        Me._frageneral_7.TabIndex = 99
        Me._frageneral_7.TabStop = False
        cmdHelp_Fy.BackColor = System.Drawing.SystemColors.Control
        cmdHelp_Fy.Cursor = System.Windows.Forms.Cursors.Default
        cmdHelp_Fy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp_Fy.Location = New System.Drawing.Point(252, 69)
        Me.cmdHelp_Fy.Name = "cmdHelp_Fy"
        cmdHelp_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp_Fy.Size = New System.Drawing.Size(22, 22)
        Me.cmdHelp_Fy.TabIndex = 298
        Me.cmdHelp_Fy.Text = "?"
        Me.cmdHelp_Fy.UseVisualStyleBackColor = False
        cboSection.BackColor = System.Drawing.SystemColors.Window
        cboSection.Cursor = System.Windows.Forms.Cursors.Default
        cboSection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSection.Location = New System.Drawing.Point(9, 15)
        Me.cboSection.Name = "cboSection"
        cboSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSection.Size = New System.Drawing.Size(139, 21)
        Me.cboSection.TabIndex = 105
        lstSections.BackColor = System.Drawing.SystemColors.Window
        lstSections.Cursor = System.Windows.Forms.Cursors.Default
        lstSections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSections.Location = New System.Drawing.Point(9, 39)
        Me.lstSections.Name = "lstSections"
        lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSections.Size = New System.Drawing.Size(139, 134)
        Me.lstSections.TabIndex = 104
        cmdApplySectionData_0.BackColor = System.Drawing.SystemColors.Control
        cmdApplySectionData_0.Cursor = System.Windows.Forms.Cursors.Default
        cmdApplySectionData_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        cmdApplySectionData_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApplySectionData_0.Location = New System.Drawing.Point(165, 151)
        Me.cmdApplySectionData_0.Name = "cmdApplySectionData_0"
        cmdApplySectionData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApplySectionData_0.Size = New System.Drawing.Size(103, 22)
        Me.cmdApplySectionData_0.TabIndex = 103
        Me.cmdApplySectionData_0.Text = "Apply section"
        Me.cmdApplySectionData_0.UseVisualStyleBackColor = False
        chkAddCoverPlate_0.BackColor = System.Drawing.SystemColors.Control
        chkAddCoverPlate_0.Cursor = System.Windows.Forms.Cursors.Default
        chkAddCoverPlate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddCoverPlate_0.Location = New System.Drawing.Point(162, 100)
        Me.chkAddCoverPlate_0.Name = "chkAddCoverPlate_0"
        chkAddCoverPlate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAddCoverPlate_0.Size = New System.Drawing.Size(120, 16)
        Me.chkAddCoverPlate_0.TabIndex = 102
        Me.chkAddCoverPlate_0.Text = "add cover plate"
        Me.chkAddCoverPlate_0.UseVisualStyleBackColor = False
        txtFy_0.AcceptsReturn = True
        txtFy_0.BackColor = System.Drawing.SystemColors.Window
        txtFy_0.Cursor = System.Windows.Forms.Cursors.IBeam
        txtFy_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFy_0.Location = New System.Drawing.Point(162, 42)
        Me.txtFy_0.MaxLength = 0
        Me.txtFy_0.Name = "txtFy_0"
        txtFy_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFy_0.Size = New System.Drawing.Size(67, 20)
        Me.txtFy_0.TabIndex = 101
        chkStrainEffects_0.BackColor = System.Drawing.SystemColors.Control
        chkStrainEffects_0.Cursor = System.Windows.Forms.Cursors.Default
        chkStrainEffects_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStrainEffects_0.Location = New System.Drawing.Point(162, 63)
        Me.chkStrainEffects_0.Name = "chkStrainEffects_0"
        chkStrainEffects_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkStrainEffects_0.Size = New System.Drawing.Size(79, 37)
        Me.chkStrainEffects_0.TabIndex = 100
        Me.chkStrainEffects_0.Text = "apply strain rate effects"
        Me.chkStrainEffects_0.UseVisualStyleBackColor = False
        Label1.BackColor = System.Drawing.SystemColors.Control
        Label1.Cursor = System.Windows.Forms.Cursors.Default
        Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(165, 129)
        Me.Label1.Name = "Label1"
        Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(109, 19)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = "Use only I or [ shapes"
        _lblgeneral_2.BackColor = System.Drawing.SystemColors.Control
        _lblgeneral_2.Cursor = System.Windows.Forms.Cursors.Default
        _lblgeneral_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_2.Location = New System.Drawing.Point(162, 24)
        Me._lblgeneral_2.Name = "_lblgeneral_2"
        _lblgeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_2.Size = New System.Drawing.Size(106, 19)
        Me._lblgeneral_2.TabIndex = 106
        Me._lblgeneral_2.Text = "Fy   (MPa, N/mm2)"

        Me._SSTabSection_TabPage1.Controls.Add(Me._frageneral_6)
        Me._SSTabSection_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTabSection_TabPage1.Name = "_SSTabSection_TabPage1"
        Me._SSTabSection_TabPage1.Size = New System.Drawing.Size(304, 193)
        Me._SSTabSection_TabPage1.TabIndex = 1
        Me._SSTabSection_TabPage1.Text = " User section (I shape)"
        _frageneral_6.BackColor = System.Drawing.SystemColors.Control
        _frageneral_6.Controls.Add(txtSection_4)
        _frageneral_6.Controls.Add(txtSection_3)
        _frageneral_6.Controls.Add(txtSection_2)
        _frageneral_6.Controls.Add(txtSection_1)
        _frageneral_6.Controls.Add(txtSection_0)
        _frageneral_6.Controls.Add(cmdApplySectionData_1)
        _frageneral_6.Controls.Add(chkAddCoverPlate_1)
        _frageneral_6.Controls.Add(txtFy_1)
        _frageneral_6.Controls.Add(chkStrainEffects_1)
        _frageneral_6.Controls.Add(_lblSect_4)
        _frageneral_6.Controls.Add(_lblSect_3)
        _frageneral_6.Controls.Add(_lblSect_2)
        _frageneral_6.Controls.Add(_lblSect_1)
        _frageneral_6.Controls.Add(_lblSect_0)
        _frageneral_6.Controls.Add(_lblgeneral_3)
        _frageneral_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frageneral_6.Location = New System.Drawing.Point(2, 3)
        Me._frageneral_6.Name = "_frageneral_6"
        Me._frageneral_6.Padding = New System.Windows.Forms.Padding(0)
        _frageneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frageneral_6.Size = New System.Drawing.Size(289, 177)
        Me._frageneral_6.TabIndex = 77
        Me._frageneral_6.TabStop = False
        txtSection_4.AcceptsReturn = True
        txtSection_4.BackColor = System.Drawing.SystemColors.Window
        txtSection_4.Cursor = System.Windows.Forms.Cursors.IBeam
        txtSection_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSection_4.Location = New System.Drawing.Point(91, 102)
        Me.txtSection_4.MaxLength = 0
        Me.txtSection_4.Name = "txtSection_4"
        txtSection_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSection_4.Size = New System.Drawing.Size(70, 20)
        Me.txtSection_4.TabIndex = 86
        txtSection_3.AcceptsReturn = True
        txtSection_3.BackColor = System.Drawing.SystemColors.Window
        txtSection_3.Cursor = System.Windows.Forms.Cursors.IBeam
        txtSection_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSection_3.Location = New System.Drawing.Point(91, 81)
        Me.txtSection_3.MaxLength = 0
        Me.txtSection_3.Name = "txtSection_3"
        txtSection_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSection_3.Size = New System.Drawing.Size(70, 20)
        Me.txtSection_3.TabIndex = 85
        txtSection_2.AcceptsReturn = True
        txtSection_2.BackColor = System.Drawing.SystemColors.Window
        txtSection_2.Cursor = System.Windows.Forms.Cursors.IBeam
        txtSection_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSection_2.Location = New System.Drawing.Point(91, 60)
        Me.txtSection_2.MaxLength = 0
        Me.txtSection_2.Name = "txtSection_2"
        txtSection_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSection_2.Size = New System.Drawing.Size(70, 20)
        Me.txtSection_2.TabIndex = 84
        txtSection_1.AcceptsReturn = True
        txtSection_1.BackColor = System.Drawing.SystemColors.Window
        txtSection_1.Cursor = System.Windows.Forms.Cursors.IBeam
        txtSection_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSection_1.Location = New System.Drawing.Point(91, 39)
        Me.txtSection_1.MaxLength = 0
        Me.txtSection_1.Name = "txtSection_1"
        txtSection_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSection_1.Size = New System.Drawing.Size(70, 20)
        Me.txtSection_1.TabIndex = 83
        txtSection_0.AcceptsReturn = True
        txtSection_0.BackColor = System.Drawing.SystemColors.Window
        txtSection_0.Cursor = System.Windows.Forms.Cursors.IBeam
        txtSection_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSection_0.Location = New System.Drawing.Point(91, 18)
        Me.txtSection_0.MaxLength = 0
        Me.txtSection_0.Name = "txtSection_0"
        txtSection_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSection_0.Size = New System.Drawing.Size(172, 20)
        Me.txtSection_0.TabIndex = 82
        cmdApplySectionData_1.BackColor = System.Drawing.SystemColors.Control
        cmdApplySectionData_1.Cursor = System.Windows.Forms.Cursors.Default
        cmdApplySectionData_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        cmdApplySectionData_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApplySectionData_1.Location = New System.Drawing.Point(73, 132)
        Me.cmdApplySectionData_1.Name = "cmdApplySectionData_1"
        cmdApplySectionData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApplySectionData_1.Size = New System.Drawing.Size(88, 22)
        Me.cmdApplySectionData_1.TabIndex = 81
        Me.cmdApplySectionData_1.Text = "Apply section"
        Me.cmdApplySectionData_1.UseVisualStyleBackColor = False
        chkAddCoverPlate_1.BackColor = System.Drawing.SystemColors.Control
        chkAddCoverPlate_1.Cursor = System.Windows.Forms.Cursors.Default
        chkAddCoverPlate_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddCoverPlate_1.Location = New System.Drawing.Point(180, 146)
        Me.chkAddCoverPlate_1.Name = "chkAddCoverPlate_1"
        chkAddCoverPlate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAddCoverPlate_1.Size = New System.Drawing.Size(103, 16)
        Me.chkAddCoverPlate_1.TabIndex = 80
        Me.chkAddCoverPlate_1.Text = "add cover plate"
        Me.chkAddCoverPlate_1.UseVisualStyleBackColor = False
        txtFy_1.AcceptsReturn = True
        txtFy_1.BackColor = System.Drawing.SystemColors.Window
        txtFy_1.Cursor = System.Windows.Forms.Cursors.IBeam
        txtFy_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFy_1.Location = New System.Drawing.Point(180, 73)
        Me.txtFy_1.MaxLength = 0
        Me.txtFy_1.Name = "txtFy_1"
        txtFy_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFy_1.Size = New System.Drawing.Size(67, 20)
        Me.txtFy_1.TabIndex = 79
        Me.txtFy_1.Text = "355"
        chkStrainEffects_1.BackColor = System.Drawing.SystemColors.Control
        chkStrainEffects_1.Cursor = System.Windows.Forms.Cursors.Default
        chkStrainEffects_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStrainEffects_1.Location = New System.Drawing.Point(181, 98)
        Me.chkStrainEffects_1.Name = "chkStrainEffects_1"
        chkStrainEffects_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkStrainEffects_1.Size = New System.Drawing.Size(89, 41)
        Me.chkStrainEffects_1.TabIndex = 78
        Me.chkStrainEffects_1.Text = "apply strain rate effects"
        Me.chkStrainEffects_1.UseVisualStyleBackColor = False
        _lblSect_4.BackColor = System.Drawing.SystemColors.Control
        _lblSect_4.Cursor = System.Windows.Forms.Cursors.Default
        _lblSect_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSect_4.Location = New System.Drawing.Point(11, 105)
        Me._lblSect_4.Name = "_lblSect_4"
        _lblSect_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSect_4.Size = New System.Drawing.Size(85, 14)
        Me._lblSect_4.TabIndex = 92
        Me._lblSect_4.Text = "t web       (mm)"
        _lblSect_3.BackColor = System.Drawing.SystemColors.Control
        _lblSect_3.Cursor = System.Windows.Forms.Cursors.Default
        _lblSect_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSect_3.Location = New System.Drawing.Point(11, 84)
        Me._lblSect_3.Name = "_lblSect_3"
        _lblSect_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSect_3.Size = New System.Drawing.Size(85, 16)
        Me._lblSect_3.TabIndex = 91
        Me._lblSect_3.Text = "T flange  (mm)"
        _lblSect_2.BackColor = System.Drawing.SystemColors.Control
        _lblSect_2.Cursor = System.Windows.Forms.Cursors.Default
        _lblSect_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSect_2.Location = New System.Drawing.Point(11, 63)
        Me._lblSect_2.Name = "_lblSect_2"
        _lblSect_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSect_2.Size = New System.Drawing.Size(85, 15)
        Me._lblSect_2.TabIndex = 90
        Me._lblSect_2.Text = "Breadth   (mm)"
        _lblSect_1.BackColor = System.Drawing.SystemColors.Control
        _lblSect_1.Cursor = System.Windows.Forms.Cursors.Default
        _lblSect_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSect_1.Location = New System.Drawing.Point(11, 42)
        Me._lblSect_1.Name = "_lblSect_1"
        _lblSect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSect_1.Size = New System.Drawing.Size(85, 15)
        Me._lblSect_1.TabIndex = 89
        Me._lblSect_1.Text = "Depth      (mm)"
        _lblSect_0.BackColor = System.Drawing.SystemColors.Control
        _lblSect_0.Cursor = System.Windows.Forms.Cursors.Default
        _lblSect_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSect_0.Location = New System.Drawing.Point(11, 21)
        Me._lblSect_0.Name = "_lblSect_0"
        _lblSect_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSect_0.Size = New System.Drawing.Size(70, 13)
        Me._lblSect_0.TabIndex = 88
        Me._lblSect_0.Text = "Description"
        _lblgeneral_3.BackColor = System.Drawing.SystemColors.Control
        _lblgeneral_3.Cursor = System.Windows.Forms.Cursors.Default
        _lblgeneral_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_3.Location = New System.Drawing.Point(177, 50)
        Me._lblgeneral_3.Name = "_lblgeneral_3"
        _lblgeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_3.Size = New System.Drawing.Size(103, 19)
        Me._lblgeneral_3.TabIndex = 87
        Me._lblgeneral_3.Text = "Fy   (MPa, N/mm2)"

        Me._SSTabSection_TabPage2.Controls.Add(Me._frageneral_8)
        Me._SSTabSection_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTabSection_TabPage2.Name = "_SSTabSection_TabPage2"
        Me._SSTabSection_TabPage2.Size = New System.Drawing.Size(304, 193)
        Me._SSTabSection_TabPage2.TabIndex = 2
        Me._SSTabSection_TabPage2.Text = "Cover plate "
        _frageneral_8.BackColor = System.Drawing.SystemColors.Control
        _frageneral_8.Controls.Add(txtcoverPlate_0)
        _frageneral_8.Controls.Add(txtcoverPlate_1)
        _frageneral_8.Controls.Add(lblgeneral_0)
        _frageneral_8.Controls.Add(Image2)
        _frageneral_8.Controls.Add(_lblgeneral_1)
        _frageneral_8.Controls.Add(Label2)
        _frageneral_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frageneral_8.Location = New System.Drawing.Point(3, 3)
        Me._frageneral_8.Name = "_frageneral_8"
        Me._frageneral_8.Padding = New System.Windows.Forms.Padding(0)
        _frageneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frageneral_8.Size = New System.Drawing.Size(288, 163)
        Me._frageneral_8.TabIndex = 93
        Me._frageneral_8.TabStop = False
        txtcoverPlate_0.AcceptsReturn = True
        txtcoverPlate_0.BackColor = System.Drawing.SystemColors.Window
        txtcoverPlate_0.Cursor = System.Windows.Forms.Cursors.IBeam
        txtcoverPlate_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcoverPlate_0.Location = New System.Drawing.Point(114, 111)
        Me.txtcoverPlate_0.MaxLength = 0
        Me.txtcoverPlate_0.Name = "txtcoverPlate_0"
        txtcoverPlate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcoverPlate_0.Size = New System.Drawing.Size(76, 20)
        Me.txtcoverPlate_0.TabIndex = 94
        txtcoverPlate_1.AcceptsReturn = True
        txtcoverPlate_1.BackColor = System.Drawing.SystemColors.Window
        txtcoverPlate_1.Cursor = System.Windows.Forms.Cursors.IBeam
        txtcoverPlate_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcoverPlate_1.Location = New System.Drawing.Point(114, 135)
        Me.txtcoverPlate_1.MaxLength = 0
        Me.txtcoverPlate_1.Name = "txtcoverPlate_1"
        txtcoverPlate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcoverPlate_1.Size = New System.Drawing.Size(76, 20)
        Me.txtcoverPlate_1.TabIndex = 95
        lblgeneral_0.BackColor = System.Drawing.SystemColors.Control
        lblgeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        lblgeneral_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblgeneral_0.Location = New System.Drawing.Point(9, 114)
        Me.lblgeneral_0.Name = "lblgeneral_0"
        lblgeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblgeneral_0.Size = New System.Drawing.Size(109, 19)
        Me.lblgeneral_0.TabIndex = 98
        Me.lblgeneral_0.Text = "Plate thickness (mm) "
        Image2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Image2.Cursor = System.Windows.Forms.Cursors.Default
        Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(27, 18)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(154, 64)
        Me.Image2.TabIndex = 99
        Me.Image2.TabStop = False
        _lblgeneral_1.BackColor = System.Drawing.SystemColors.Control
        _lblgeneral_1.Cursor = System.Windows.Forms.Cursors.Default
        _lblgeneral_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_1.Location = New System.Drawing.Point(9, 138)
        Me._lblgeneral_1.Name = "_lblgeneral_1"
        _lblgeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_1.Size = New System.Drawing.Size(103, 16)
        Me._lblgeneral_1.TabIndex = 97
        Me._lblgeneral_1.Text = "Beam centres (mm)"
        Label2.BackColor = System.Drawing.SystemColors.Control
        Label2.Cursor = System.Windows.Forms.Cursors.Default
        Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(201, 21)
        Me.Label2.Name = "Label2"
        Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(61, 133)
        Me.Label2.TabIndex = 96
        Me.Label2.Text = "Enter plate data then return to Section tab to apply both section and plate data."

        lblErrorStructure.BackColor = System.Drawing.SystemColors.Control
        lblErrorStructure.Cursor = System.Windows.Forms.Cursors.Default
        lblErrorStructure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblErrorStructure.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblErrorStructure.Location = New System.Drawing.Point(454, 231)
        Me.lblErrorStructure.Name = "lblErrorStructure"
        lblErrorStructure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblErrorStructure.Size = New System.Drawing.Size(285, 31)
        Me.lblErrorStructure.TabIndex = 107
        Me.lblErrorStructure.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SSTabMain_TabPage2.Controls.Add(Me.fraSectionData)
        Me.SSTabMain_TabPage2.Controls.Add(Me.fraStructureData)
        Me.SSTabMain_TabPage2.Controls.Add(Me.fraResponseData)
        Me.SSTabMain_TabPage2.Controls.Add(Me.txtDisplayResults)
        Me.SSTabMain_TabPage2.Controls.Add(Me.cmdPlotDLF)
        Me.SSTabMain_TabPage2.Controls.Add(Me.cmdViewCalcDetails)
        Me.SSTabMain_TabPage2.Location = New System.Drawing.Point(4, 28)
        Me.SSTabMain_TabPage2.Name = "SSTabMain_TabPage2"
        Me.SSTabMain_TabPage2.Size = New System.Drawing.Size(781, 489)
        Me.SSTabMain_TabPage2.TabIndex = 2
        Me.SSTabMain_TabPage2.Text = "Results "
        fraSectionData.BackColor = System.Drawing.SystemColors.Control
        fraSectionData.Controls.Add(Me.lblResultsSection_0)
        fraSectionData.Controls.Add(Me.lblResultsSection_1)
        fraSectionData.Controls.Add(Me.lblResultsSection_2)
        fraSectionData.Controls.Add(Me.lblResultsSection_3)
        fraSectionData.Controls.Add(Me.lblResultsSection_4)
        fraSectionData.Controls.Add(Me.lblResultsSection_5)
        fraSectionData.FlatStyle = System.Windows.Forms.FlatStyle.System
        fraSectionData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSectionData.Location = New System.Drawing.Point(270, 3)
        Me.fraSectionData.Name = "fraSectionData"
        Me.fraSectionData.Padding = New System.Windows.Forms.Padding(0)
        fraSectionData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSectionData.Size = New System.Drawing.Size(193, 286)
        Me.fraSectionData.TabIndex = 12
        Me.fraSectionData.TabStop = False
        Me.fraSectionData.Text = "Section data"
        Me.fraSectionData.Visible = False
        lblResultsSection_0.BackColor = System.Drawing.SystemColors.Control
        lblResultsSection_0.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsSection_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsSection_0.Location = New System.Drawing.Point(6, 21)
        Me.lblResultsSection_0.Name = "lblResultsSection_0"
        lblResultsSection_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsSection_0.Size = New System.Drawing.Size(181, 28)
        Me.lblResultsSection_0.TabIndex = 18
        lblResultsSection_1.BackColor = System.Drawing.SystemColors.Control
        lblResultsSection_1.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsSection_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsSection_1.Location = New System.Drawing.Point(6, 54)
        Me.lblResultsSection_1.Name = "lblResultsSection_1"
        lblResultsSection_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsSection_1.Size = New System.Drawing.Size(181, 16)
        Me.lblResultsSection_1.TabIndex = 17
        lblResultsSection_2.BackColor = System.Drawing.SystemColors.Control
        lblResultsSection_2.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsSection_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsSection_2.Location = New System.Drawing.Point(6, 72)
        Me.lblResultsSection_2.Name = "lblResultsSection_2"
        lblResultsSection_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsSection_2.Size = New System.Drawing.Size(181, 16)
        Me.lblResultsSection_2.TabIndex = 16
        lblResultsSection_3.BackColor = System.Drawing.SystemColors.Control
        lblResultsSection_3.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsSection_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsSection_3.Location = New System.Drawing.Point(6, 90)
        Me.lblResultsSection_3.Name = "lblResultsSection_3"
        lblResultsSection_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsSection_3.Size = New System.Drawing.Size(181, 16)
        Me.lblResultsSection_3.TabIndex = 15
        lblResultsSection_4.BackColor = System.Drawing.SystemColors.Control
        lblResultsSection_4.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsSection_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsSection_4.Location = New System.Drawing.Point(6, 108)
        Me.lblResultsSection_4.Name = "lblResultsSection_4"
        lblResultsSection_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsSection_4.Size = New System.Drawing.Size(181, 16)
        Me.lblResultsSection_4.TabIndex = 14
        lblResultsSection_5.BackColor = System.Drawing.SystemColors.Control
        lblResultsSection_5.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsSection_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsSection_5.Location = New System.Drawing.Point(6, 126)
        Me.lblResultsSection_5.Name = "lblResultsSection_5"
        lblResultsSection_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsSection_5.Size = New System.Drawing.Size(181, 16)
        Me.lblResultsSection_5.TabIndex = 13
        fraStructureData.BackColor = System.Drawing.SystemColors.Control
        fraStructureData.Controls.Add(Me.lblResultsGen_0)
        fraStructureData.Controls.Add(Me.lblResultsGen_1)
        fraStructureData.Controls.Add(Me.lblResultsGen_2)
        fraStructureData.Controls.Add(Me.lblResultsGen_3)
        fraStructureData.Controls.Add(Me.lblResultsGen_4)
        fraStructureData.Controls.Add(Me.lblResultsGen_5)
        fraStructureData.Controls.Add(Me.lblResultsGen_6)
        fraStructureData.Controls.Add(Me.lblResultsGen_7)
        fraStructureData.Controls.Add(Me.lblResultsGen_8)
        fraStructureData.Controls.Add(Me.lblResultsGen_9)
        fraStructureData.Controls.Add(Me.lblResultsGen_10)
        fraStructureData.Controls.Add(Me.lblResultsGen_11)
        fraStructureData.Controls.Add(Me.lblResultsGen_12)
        fraStructureData.Controls.Add(Me.lblResultsGen_13)
        fraStructureData.FlatStyle = System.Windows.Forms.FlatStyle.System
        fraStructureData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraStructureData.Location = New System.Drawing.Point(3, 3)
        Me.fraStructureData.Name = "fraStructureData"
        Me.fraStructureData.Padding = New System.Windows.Forms.Padding(0)
        fraStructureData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraStructureData.Size = New System.Drawing.Size(262, 286)
        Me.fraStructureData.TabIndex = 19
        Me.fraStructureData.TabStop = False
        Me.fraStructureData.Text = "Structure data"
        Me.fraStructureData.Visible = False
        lblResultsGen_0.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_0.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_0.Location = New System.Drawing.Point(9, 21)
        Me.lblResultsGen_0.Name = "lblResultsGen_0"
        lblResultsGen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_0.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_0.TabIndex = 33
        lblResultsGen_1.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_1.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_1.Location = New System.Drawing.Point(9, 39)
        Me.lblResultsGen_1.Name = "lblResultsGen_1"
        lblResultsGen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_1.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_1.TabIndex = 32
        lblResultsGen_2.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_2.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_2.Location = New System.Drawing.Point(9, 57)
        Me.lblResultsGen_2.Name = "lblResultsGen_2"
        lblResultsGen_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_2.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_2.TabIndex = 31
        lblResultsGen_3.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_3.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_3.Location = New System.Drawing.Point(9, 75)
        Me.lblResultsGen_3.Name = "lblResultsGen_3"
        lblResultsGen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_3.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_3.TabIndex = 30
        lblResultsGen_4.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_4.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_4.Location = New System.Drawing.Point(9, 93)
        Me.lblResultsGen_4.Name = "lblResultsGen_4"
        lblResultsGen_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_4.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_4.TabIndex = 29
        lblResultsGen_5.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_5.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_5.Location = New System.Drawing.Point(9, 111)
        Me.lblResultsGen_5.Name = "lblResultsGen_5"
        lblResultsGen_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_5.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_5.TabIndex = 28
        lblResultsGen_6.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_6.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_6.Location = New System.Drawing.Point(9, 129)
        Me.lblResultsGen_6.Name = "lblResultsGen_6"
        lblResultsGen_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_6.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_6.TabIndex = 27
        lblResultsGen_7.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_7.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_7.Location = New System.Drawing.Point(9, 147)
        Me.lblResultsGen_7.Name = "lblResultsGen_7"
        lblResultsGen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_7.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_7.TabIndex = 26
        lblResultsGen_8.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_8.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_8.Location = New System.Drawing.Point(9, 165)
        Me.lblResultsGen_8.Name = "lblResultsGen_8"
        lblResultsGen_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_8.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_8.TabIndex = 25
        lblResultsGen_9.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_9.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_9.Location = New System.Drawing.Point(9, 183)
        Me.lblResultsGen_9.Name = "lblResultsGen_9"
        lblResultsGen_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_9.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_9.TabIndex = 24
        lblResultsGen_10.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_10.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_10.Location = New System.Drawing.Point(9, 201)
        Me.lblResultsGen_10.Name = "lblResultsGen_10"
        lblResultsGen_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_10.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_10.TabIndex = 23
        lblResultsGen_11.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_11.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_11.Location = New System.Drawing.Point(9, 255)
        Me.lblResultsGen_11.Name = "lblResultsGen_11"
        lblResultsGen_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_11.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsGen_11.TabIndex = 22
        lblResultsGen_12.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_12.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_12.Location = New System.Drawing.Point(9, 237)
        Me.lblResultsGen_12.Name = "lblResultsGen_12"
        lblResultsGen_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_12.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_12.TabIndex = 21
        lblResultsGen_13.BackColor = System.Drawing.SystemColors.Control
        lblResultsGen_13.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsGen_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_13.Location = New System.Drawing.Point(9, 219)
        Me.lblResultsGen_13.Name = "lblResultsGen_13"
        lblResultsGen_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_13.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_13.TabIndex = 20
        fraResponseData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        fraResponseData.Controls.Add(Me.lblResultsText_13)
        fraResponseData.Controls.Add(Me.lblResultsText_12)
        fraResponseData.Controls.Add(Me.lblResultsText_11)
        fraResponseData.Controls.Add(Me.lblResultsText_10)
        fraResponseData.Controls.Add(Me.lblResultsText_0)
        fraResponseData.Controls.Add(Me.lblResultsText_1)
        fraResponseData.Controls.Add(Me.lblResultsText_2)
        fraResponseData.Controls.Add(Me.lblResultsText_3)
        fraResponseData.Controls.Add(Me.lblResultsText_4)
        fraResponseData.Controls.Add(Me.lblResultsText_5)
        fraResponseData.Controls.Add(Me.lblResultsText_6)
        fraResponseData.Controls.Add(Me.lblResultsText_7)
        fraResponseData.Controls.Add(Me.lblResultsText_8)
        fraResponseData.Controls.Add(Me.lblResultsText_9)
        fraResponseData.FlatStyle = System.Windows.Forms.FlatStyle.System
        fraResponseData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraResponseData.Location = New System.Drawing.Point(471, 3)
        Me.fraResponseData.Name = "fraResponseData"
        Me.fraResponseData.Padding = New System.Windows.Forms.Padding(0)
        fraResponseData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraResponseData.Size = New System.Drawing.Size(259, 286)
        Me.fraResponseData.TabIndex = 34
        Me.fraResponseData.TabStop = False
        Me.fraResponseData.Text = "Response displacements (mm) "
        lblResultsText_13.BackColor = System.Drawing.SystemColors.Control
        lblResultsText_13.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsText_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_13.Location = New System.Drawing.Point(9, 255)
        Me.lblResultsText_13.Name = "lblResultsText_13"
        lblResultsText_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_13.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsText_13.TabIndex = 301
        Me.lblResultsText_13.Text = " "
        lblResultsText_12.BackColor = System.Drawing.SystemColors.Control
        lblResultsText_12.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsText_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_12.Location = New System.Drawing.Point(9, 237)
        Me.lblResultsText_12.Name = "lblResultsText_12"
        lblResultsText_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_12.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsText_12.TabIndex = 300
        Me.lblResultsText_12.Text = " "
        lblResultsText_11.BackColor = System.Drawing.SystemColors.Control
        lblResultsText_11.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsText_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_11.Location = New System.Drawing.Point(9, 219)
        Me.lblResultsText_11.Name = "lblResultsText_11"
        lblResultsText_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_11.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsText_11.TabIndex = 299
        Me.lblResultsText_11.Text = " "
        lblResultsText_10.BackColor = System.Drawing.SystemColors.Control
        lblResultsText_10.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsText_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_10.Location = New System.Drawing.Point(9, 201)
        Me.lblResultsText_10.Name = "lblResultsText_10"
        lblResultsText_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_10.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsText_10.TabIndex = 288
        Me.lblResultsText_10.Text = " "
        lblResultsText_0.BackColor = System.Drawing.SystemColors.Control
        lblResultsText_0.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsText_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_0.Location = New System.Drawing.Point(9, 21)
        Me.lblResultsText_0.Name = "lblResultsText_0"
        lblResultsText_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_0.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsText_0.TabIndex = 44
        Me.lblResultsText_0.Text = " "
        lblResultsText_1.BackColor = System.Drawing.SystemColors.Control
        lblResultsText_1.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsText_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_1.Location = New System.Drawing.Point(9, 39)
        Me.lblResultsText_1.Name = "lblResultsText_1"
        lblResultsText_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_1.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsText_1.TabIndex = 43
        Me.lblResultsText_1.Text = " "
        lblResultsText_2.BackColor = System.Drawing.SystemColors.Control
        lblResultsText_2.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsText_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_2.Location = New System.Drawing.Point(9, 57)
        Me.lblResultsText_2.Name = "lblResultsText_2"
        lblResultsText_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_2.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsText_2.TabIndex = 42
        Me.lblResultsText_2.Text = " "
        lblResultsText_3.BackColor = System.Drawing.SystemColors.Control
        lblResultsText_3.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsText_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_3.Location = New System.Drawing.Point(9, 75)
        Me.lblResultsText_3.Name = "lblResultsText_3"
        lblResultsText_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_3.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsText_3.TabIndex = 41
        Me.lblResultsText_3.Text = " "
        lblResultsText_4.BackColor = System.Drawing.SystemColors.Control
        lblResultsText_4.Cursor = System.Windows.Forms.Cursors.Default
        lblResultsText_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_4.Location = New System.Drawing.Point(9, 93)
    End Sub
#End Region
End Class
