Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.SSTabSection.ItemSize = New System.Drawing.Size(42, 18)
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
        Me._frageneral_7.BackColor = System.Drawing.SystemColors.Control
        Me._frageneral_7.Controls.Add(Me.cmdHelp_Fy)
        Me._frageneral_7.Controls.Add(Me.cboSection)
        Me._frageneral_7.Controls.Add(Me.lstSections)
        Me._frageneral_7.Controls.Add(Me.cmdApplySectionData_0)
        Me._frageneral_7.Controls.Add(Me.chkAddCoverPlate_0)
        Me._frageneral_7.Controls.Add(Me.txtFy_0)
        Me._frageneral_7.Controls.Add(Me.chkStrainEffects_0)
        Me._frageneral_7.Controls.Add(Me.Label1)
        Me._frageneral_7.Controls.Add(Me._lblgeneral_2)
        Me._frageneral_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frageneral_7.Location = New System.Drawing.Point(3, 3)
        Me._frageneral_7.Name = "_frageneral_7"
        Me._frageneral_7.Padding = New System.Windows.Forms.Padding(0)
        Me._frageneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frageneral_7.Size = New System.Drawing.Size(288, 178)
        Me._frageneral_7.TabIndex = 99
        Me._frageneral_7.TabStop = False
        Me.cmdHelp_Fy.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp_Fy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp_Fy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp_Fy.Location = New System.Drawing.Point(252, 69)
        Me.cmdHelp_Fy.Name = "cmdHelp_Fy"
        Me.cmdHelp_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp_Fy.Size = New System.Drawing.Size(22, 22)
        Me.cmdHelp_Fy.TabIndex = 298
        Me.cmdHelp_Fy.Text = "?"
        Me.cmdHelp_Fy.UseVisualStyleBackColor = False
        Me.cboSection.BackColor = System.Drawing.SystemColors.Window
        Me.cboSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSection.Location = New System.Drawing.Point(9, 15)
        Me.cboSection.Name = "cboSection"
        Me.cboSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSection.Size = New System.Drawing.Size(139, 21)
        Me.cboSection.TabIndex = 105
        Me.lstSections.BackColor = System.Drawing.SystemColors.Window
        Me.lstSections.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSections.Location = New System.Drawing.Point(9, 39)
        Me.lstSections.Name = "lstSections"
        Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSections.Size = New System.Drawing.Size(139, 134)
        Me.lstSections.TabIndex = 104
        Me.cmdApplySectionData_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApplySectionData_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApplySectionData_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdApplySectionData_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApplySectionData_0.Location = New System.Drawing.Point(165, 151)
        Me.cmdApplySectionData_0.Name = "cmdApplySectionData_0"
        Me.cmdApplySectionData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApplySectionData_0.Size = New System.Drawing.Size(103, 22)
        Me.cmdApplySectionData_0.TabIndex = 103
        Me.cmdApplySectionData_0.Text = "Apply section"
        Me.cmdApplySectionData_0.UseVisualStyleBackColor = False
        Me.chkAddCoverPlate_0.BackColor = System.Drawing.SystemColors.Control
        Me.chkAddCoverPlate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAddCoverPlate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddCoverPlate_0.Location = New System.Drawing.Point(162, 100)
        Me.chkAddCoverPlate_0.Name = "chkAddCoverPlate_0"
        Me.chkAddCoverPlate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAddCoverPlate_0.Size = New System.Drawing.Size(120, 16)
        Me.chkAddCoverPlate_0.TabIndex = 102
        Me.chkAddCoverPlate_0.Text = "add cover plate"
        Me.chkAddCoverPlate_0.UseVisualStyleBackColor = False
        Me.txtFy_0.AcceptsReturn = True
        Me.txtFy_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtFy_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFy_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFy_0.Location = New System.Drawing.Point(162, 42)
        Me.txtFy_0.MaxLength = 0
        Me.txtFy_0.Name = "txtFy_0"
        Me.txtFy_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFy_0.Size = New System.Drawing.Size(67, 20)
        Me.txtFy_0.TabIndex = 101
        Me.chkStrainEffects_0.BackColor = System.Drawing.SystemColors.Control
        Me.chkStrainEffects_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStrainEffects_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStrainEffects_0.Location = New System.Drawing.Point(162, 63)
        Me.chkStrainEffects_0.Name = "chkStrainEffects_0"
        Me.chkStrainEffects_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkStrainEffects_0.Size = New System.Drawing.Size(79, 37)
        Me.chkStrainEffects_0.TabIndex = 100
        Me.chkStrainEffects_0.Text = "apply strain rate effects"
        Me.chkStrainEffects_0.UseVisualStyleBackColor = False
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(165, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(109, 19)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = "Use only I or [ shapes"
        Me._lblgeneral_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblgeneral_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_2.Location = New System.Drawing.Point(162, 24)
        Me._lblgeneral_2.Name = "_lblgeneral_2"
        Me._lblgeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_2.Size = New System.Drawing.Size(106, 19)
        Me._lblgeneral_2.TabIndex = 106
        Me._lblgeneral_2.Text = "Fy   (MPa, N/mm2)"
        Me._SSTabSection_TabPage1.Controls.Add(Me._frageneral_6)
        Me._SSTabSection_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTabSection_TabPage1.Name = "_SSTabSection_TabPage1"
        Me._SSTabSection_TabPage1.Size = New System.Drawing.Size(304, 193)
        Me._SSTabSection_TabPage1.TabIndex = 1
        Me._SSTabSection_TabPage1.Text = " User section (I shape)"
        Me._frageneral_6.BackColor = System.Drawing.SystemColors.Control
        Me._frageneral_6.Controls.Add(Me.txtSection_4)
        Me._frageneral_6.Controls.Add(Me.txtSection_3)
        Me._frageneral_6.Controls.Add(Me.txtSection_2)
        Me._frageneral_6.Controls.Add(Me.txtSection_1)
        Me._frageneral_6.Controls.Add(Me.txtSection_0)
        Me._frageneral_6.Controls.Add(Me.cmdApplySectionData_1)
        Me._frageneral_6.Controls.Add(Me.chkAddCoverPlate_1)
        Me._frageneral_6.Controls.Add(Me.txtFy_1)
        Me._frageneral_6.Controls.Add(Me.chkStrainEffects_1)
        Me._frageneral_6.Controls.Add(Me._lblSect_4)
        Me._frageneral_6.Controls.Add(Me._lblSect_3)
        Me._frageneral_6.Controls.Add(Me._lblSect_2)
        Me._frageneral_6.Controls.Add(Me._lblSect_1)
        Me._frageneral_6.Controls.Add(Me._lblSect_0)
        Me._frageneral_6.Controls.Add(Me._lblgeneral_3)
        Me._frageneral_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frageneral_6.Location = New System.Drawing.Point(2, 3)
        Me._frageneral_6.Name = "_frageneral_6"
        Me._frageneral_6.Padding = New System.Windows.Forms.Padding(0)
        Me._frageneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frageneral_6.Size = New System.Drawing.Size(289, 177)
        Me._frageneral_6.TabIndex = 77
        Me._frageneral_6.TabStop = False
        Me.txtSection_4.AcceptsReturn = True
        Me.txtSection_4.BackColor = System.Drawing.SystemColors.Window
        Me.txtSection_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSection_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSection_4.Location = New System.Drawing.Point(91, 102)
        Me.txtSection_4.MaxLength = 0
        Me.txtSection_4.Name = "txtSection_4"
        Me.txtSection_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSection_4.Size = New System.Drawing.Size(70, 20)
        Me.txtSection_4.TabIndex = 86
        Me.txtSection_3.AcceptsReturn = True
        Me.txtSection_3.BackColor = System.Drawing.SystemColors.Window
        Me.txtSection_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSection_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSection_3.Location = New System.Drawing.Point(91, 81)
        Me.txtSection_3.MaxLength = 0
        Me.txtSection_3.Name = "txtSection_3"
        Me.txtSection_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSection_3.Size = New System.Drawing.Size(70, 20)
        Me.txtSection_3.TabIndex = 85
        Me.txtSection_2.AcceptsReturn = True
        Me.txtSection_2.BackColor = System.Drawing.SystemColors.Window
        Me.txtSection_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSection_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSection_2.Location = New System.Drawing.Point(91, 60)
        Me.txtSection_2.MaxLength = 0
        Me.txtSection_2.Name = "txtSection_2"
        Me.txtSection_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSection_2.Size = New System.Drawing.Size(70, 20)
        Me.txtSection_2.TabIndex = 84
        Me.txtSection_1.AcceptsReturn = True
        Me.txtSection_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtSection_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSection_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSection_1.Location = New System.Drawing.Point(91, 39)
        Me.txtSection_1.MaxLength = 0
        Me.txtSection_1.Name = "txtSection_1"
        Me.txtSection_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSection_1.Size = New System.Drawing.Size(70, 20)
        Me.txtSection_1.TabIndex = 83
        Me.txtSection_0.AcceptsReturn = True
        Me.txtSection_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtSection_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSection_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSection_0.Location = New System.Drawing.Point(91, 18)
        Me.txtSection_0.MaxLength = 0
        Me.txtSection_0.Name = "txtSection_0"
        Me.txtSection_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSection_0.Size = New System.Drawing.Size(172, 20)
        Me.txtSection_0.TabIndex = 82
        Me.cmdApplySectionData_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApplySectionData_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApplySectionData_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdApplySectionData_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApplySectionData_1.Location = New System.Drawing.Point(73, 132)
        Me.cmdApplySectionData_1.Name = "cmdApplySectionData_1"
        Me.cmdApplySectionData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApplySectionData_1.Size = New System.Drawing.Size(88, 22)
        Me.cmdApplySectionData_1.TabIndex = 81
        Me.cmdApplySectionData_1.Text = "Apply section"
        Me.cmdApplySectionData_1.UseVisualStyleBackColor = False
        Me.chkAddCoverPlate_1.BackColor = System.Drawing.SystemColors.Control
        Me.chkAddCoverPlate_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAddCoverPlate_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddCoverPlate_1.Location = New System.Drawing.Point(180, 146)
        Me.chkAddCoverPlate_1.Name = "chkAddCoverPlate_1"
        Me.chkAddCoverPlate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAddCoverPlate_1.Size = New System.Drawing.Size(103, 16)
        Me.chkAddCoverPlate_1.TabIndex = 80
        Me.chkAddCoverPlate_1.Text = "add cover plate"
        Me.chkAddCoverPlate_1.UseVisualStyleBackColor = False
        Me.txtFy_1.AcceptsReturn = True
        Me.txtFy_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtFy_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFy_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFy_1.Location = New System.Drawing.Point(180, 73)
        Me.txtFy_1.MaxLength = 0
        Me.txtFy_1.Name = "txtFy_1"
        Me.txtFy_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFy_1.Size = New System.Drawing.Size(67, 20)
        Me.txtFy_1.TabIndex = 79
        Me.txtFy_1.Text = "355"
        Me.chkStrainEffects_1.BackColor = System.Drawing.SystemColors.Control
        Me.chkStrainEffects_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStrainEffects_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStrainEffects_1.Location = New System.Drawing.Point(181, 98)
        Me.chkStrainEffects_1.Name = "chkStrainEffects_1"
        Me.chkStrainEffects_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkStrainEffects_1.Size = New System.Drawing.Size(89, 41)
        Me.chkStrainEffects_1.TabIndex = 78
        Me.chkStrainEffects_1.Text = "apply strain rate effects"
        Me.chkStrainEffects_1.UseVisualStyleBackColor = False
        Me._lblSect_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblSect_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSect_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSect_4.Location = New System.Drawing.Point(11, 105)
        Me._lblSect_4.Name = "_lblSect_4"
        Me._lblSect_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSect_4.Size = New System.Drawing.Size(85, 14)
        Me._lblSect_4.TabIndex = 92
        Me._lblSect_4.Text = "t web       (mm)"
        Me._lblSect_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblSect_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSect_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSect_3.Location = New System.Drawing.Point(11, 84)
        Me._lblSect_3.Name = "_lblSect_3"
        Me._lblSect_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSect_3.Size = New System.Drawing.Size(85, 16)
        Me._lblSect_3.TabIndex = 91
        Me._lblSect_3.Text = "T flange  (mm)"
        Me._lblSect_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblSect_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSect_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSect_2.Location = New System.Drawing.Point(11, 63)
        Me._lblSect_2.Name = "_lblSect_2"
        Me._lblSect_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSect_2.Size = New System.Drawing.Size(85, 15)
        Me._lblSect_2.TabIndex = 90
        Me._lblSect_2.Text = "Breadth   (mm)"
        Me._lblSect_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblSect_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSect_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSect_1.Location = New System.Drawing.Point(11, 42)
        Me._lblSect_1.Name = "_lblSect_1"
        Me._lblSect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSect_1.Size = New System.Drawing.Size(85, 15)
        Me._lblSect_1.TabIndex = 89
        Me._lblSect_1.Text = "Depth      (mm)"
        Me._lblSect_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblSect_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSect_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSect_0.Location = New System.Drawing.Point(11, 21)
        Me._lblSect_0.Name = "_lblSect_0"
        Me._lblSect_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSect_0.Size = New System.Drawing.Size(70, 13)
        Me._lblSect_0.TabIndex = 88
        Me._lblSect_0.Text = "Description"
        Me._lblgeneral_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblgeneral_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_3.Location = New System.Drawing.Point(177, 50)
        Me._lblgeneral_3.Name = "_lblgeneral_3"
        Me._lblgeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_3.Size = New System.Drawing.Size(103, 19)
        Me._lblgeneral_3.TabIndex = 87
        Me._lblgeneral_3.Text = "Fy   (MPa, N/mm2)"
        Me._SSTabSection_TabPage2.Controls.Add(Me._frageneral_8)
        Me._SSTabSection_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTabSection_TabPage2.Name = "_SSTabSection_TabPage2"
        Me._SSTabSection_TabPage2.Size = New System.Drawing.Size(304, 193)
        Me._SSTabSection_TabPage2.TabIndex = 2
        Me._SSTabSection_TabPage2.Text = "Cover plate "
        Me._frageneral_8.BackColor = System.Drawing.SystemColors.Control
        Me._frageneral_8.Controls.Add(Me.txtcoverPlate_0)
        Me._frageneral_8.Controls.Add(Me.txtcoverPlate_1)
        Me._frageneral_8.Controls.Add(Me.lblgeneral_0)
        Me._frageneral_8.Controls.Add(Me.Image2)
        Me._frageneral_8.Controls.Add(Me._lblgeneral_1)
        Me._frageneral_8.Controls.Add(Me.Label2)
        Me._frageneral_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frageneral_8.Location = New System.Drawing.Point(3, 3)
        Me._frageneral_8.Name = "_frageneral_8"
        Me._frageneral_8.Padding = New System.Windows.Forms.Padding(0)
        Me._frageneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frageneral_8.Size = New System.Drawing.Size(288, 163)
        Me._frageneral_8.TabIndex = 93
        Me._frageneral_8.TabStop = False
        Me.txtcoverPlate_0.AcceptsReturn = True
        Me.txtcoverPlate_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtcoverPlate_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcoverPlate_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcoverPlate_0.Location = New System.Drawing.Point(114, 111)
        Me.txtcoverPlate_0.MaxLength = 0
        Me.txtcoverPlate_0.Name = "txtcoverPlate_0"
        Me.txtcoverPlate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcoverPlate_0.Size = New System.Drawing.Size(76, 20)
        Me.txtcoverPlate_0.TabIndex = 94
        Me.txtcoverPlate_1.AcceptsReturn = True
        Me.txtcoverPlate_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtcoverPlate_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcoverPlate_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcoverPlate_1.Location = New System.Drawing.Point(114, 135)
        Me.txtcoverPlate_1.MaxLength = 0
        Me.txtcoverPlate_1.Name = "txtcoverPlate_1"
        Me.txtcoverPlate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcoverPlate_1.Size = New System.Drawing.Size(76, 20)
        Me.txtcoverPlate_1.TabIndex = 95
        Me.lblgeneral_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblgeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblgeneral_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblgeneral_0.Location = New System.Drawing.Point(9, 114)
        Me.lblgeneral_0.Name = "lblgeneral_0"
        Me.lblgeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblgeneral_0.Size = New System.Drawing.Size(109, 19)
        Me.lblgeneral_0.TabIndex = 98
        Me.lblgeneral_0.Text = "Plate thickness (mm) "
        Me.Image2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(27, 18)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(154, 64)
        Me.Image2.TabIndex = 99
        Me.Image2.TabStop = False
        Me._lblgeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblgeneral_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_1.Location = New System.Drawing.Point(9, 138)
        Me._lblgeneral_1.Name = "_lblgeneral_1"
        Me._lblgeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_1.Size = New System.Drawing.Size(103, 16)
        Me._lblgeneral_1.TabIndex = 97
        Me._lblgeneral_1.Text = "Beam centres (mm)"
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(201, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(61, 133)
        Me.Label2.TabIndex = 96
        Me.Label2.Text = "Enter plate data then return to Section tab to apply both section and plate data."
        Me.lblErrorStructure.BackColor = System.Drawing.SystemColors.Control
        Me.lblErrorStructure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblErrorStructure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorStructure.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblErrorStructure.Location = New System.Drawing.Point(454, 231)
        Me.lblErrorStructure.Name = "lblErrorStructure"
        Me.lblErrorStructure.RightToLeft = System.Windows.Forms.RightToLeft.No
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
        Me.fraSectionData.BackColor = System.Drawing.SystemColors.Control
        Me.fraSectionData.Controls.Add(Me.lblResultsSection_0)
        Me.fraSectionData.Controls.Add(Me.lblResultsSection_1)
        Me.fraSectionData.Controls.Add(Me.lblResultsSection_2)
        Me.fraSectionData.Controls.Add(Me.lblResultsSection_3)
        Me.fraSectionData.Controls.Add(Me.lblResultsSection_4)
        Me.fraSectionData.Controls.Add(Me.lblResultsSection_5)
        Me.fraSectionData.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.fraSectionData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSectionData.Location = New System.Drawing.Point(270, 3)
        Me.fraSectionData.Name = "fraSectionData"
        Me.fraSectionData.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSectionData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSectionData.Size = New System.Drawing.Size(193, 286)
        Me.fraSectionData.TabIndex = 12
        Me.fraSectionData.TabStop = False
        Me.fraSectionData.Text = "Section data"
        Me.fraSectionData.Visible = False
        Me.lblResultsSection_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsSection_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsSection_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsSection_0.Location = New System.Drawing.Point(6, 21)
        Me.lblResultsSection_0.Name = "lblResultsSection_0"
        Me.lblResultsSection_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsSection_0.Size = New System.Drawing.Size(181, 28)
        Me.lblResultsSection_0.TabIndex = 18
        Me.lblResultsSection_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsSection_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsSection_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsSection_1.Location = New System.Drawing.Point(6, 54)
        Me.lblResultsSection_1.Name = "lblResultsSection_1"
        Me.lblResultsSection_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsSection_1.Size = New System.Drawing.Size(181, 16)
        Me.lblResultsSection_1.TabIndex = 17
        Me.lblResultsSection_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsSection_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsSection_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsSection_2.Location = New System.Drawing.Point(6, 72)
        Me.lblResultsSection_2.Name = "lblResultsSection_2"
        Me.lblResultsSection_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsSection_2.Size = New System.Drawing.Size(181, 16)
        Me.lblResultsSection_2.TabIndex = 16
        Me.lblResultsSection_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsSection_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsSection_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsSection_3.Location = New System.Drawing.Point(6, 90)
        Me.lblResultsSection_3.Name = "lblResultsSection_3"
        Me.lblResultsSection_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsSection_3.Size = New System.Drawing.Size(181, 16)
        Me.lblResultsSection_3.TabIndex = 15
        Me.lblResultsSection_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsSection_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsSection_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsSection_4.Location = New System.Drawing.Point(6, 108)
        Me.lblResultsSection_4.Name = "lblResultsSection_4"
        Me.lblResultsSection_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsSection_4.Size = New System.Drawing.Size(181, 16)
        Me.lblResultsSection_4.TabIndex = 14
        Me.lblResultsSection_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsSection_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsSection_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsSection_5.Location = New System.Drawing.Point(6, 126)
        Me.lblResultsSection_5.Name = "lblResultsSection_5"
        Me.lblResultsSection_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsSection_5.Size = New System.Drawing.Size(181, 16)
        Me.lblResultsSection_5.TabIndex = 13
        Me.fraStructureData.BackColor = System.Drawing.SystemColors.Control
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_0)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_1)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_2)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_3)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_4)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_5)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_6)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_7)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_8)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_9)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_10)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_11)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_12)
        Me.fraStructureData.Controls.Add(Me.lblResultsGen_13)
        Me.fraStructureData.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.fraStructureData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraStructureData.Location = New System.Drawing.Point(3, 3)
        Me.fraStructureData.Name = "fraStructureData"
        Me.fraStructureData.Padding = New System.Windows.Forms.Padding(0)
        Me.fraStructureData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraStructureData.Size = New System.Drawing.Size(262, 286)
        Me.fraStructureData.TabIndex = 19
        Me.fraStructureData.TabStop = False
        Me.fraStructureData.Text = "Structure data"
        Me.fraStructureData.Visible = False
        Me.lblResultsGen_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_0.Location = New System.Drawing.Point(9, 21)
        Me.lblResultsGen_0.Name = "lblResultsGen_0"
        Me.lblResultsGen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_0.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_0.TabIndex = 33
        Me.lblResultsGen_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_1.Location = New System.Drawing.Point(9, 39)
        Me.lblResultsGen_1.Name = "lblResultsGen_1"
        Me.lblResultsGen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_1.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_1.TabIndex = 32
        Me.lblResultsGen_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_2.Location = New System.Drawing.Point(9, 57)
        Me.lblResultsGen_2.Name = "lblResultsGen_2"
        Me.lblResultsGen_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_2.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_2.TabIndex = 31
        Me.lblResultsGen_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_3.Location = New System.Drawing.Point(9, 75)
        Me.lblResultsGen_3.Name = "lblResultsGen_3"
        Me.lblResultsGen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_3.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_3.TabIndex = 30
        Me.lblResultsGen_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_4.Location = New System.Drawing.Point(9, 93)
        Me.lblResultsGen_4.Name = "lblResultsGen_4"
        Me.lblResultsGen_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_4.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_4.TabIndex = 29
        Me.lblResultsGen_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_5.Location = New System.Drawing.Point(9, 111)
        Me.lblResultsGen_5.Name = "lblResultsGen_5"
        Me.lblResultsGen_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_5.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_5.TabIndex = 28
        Me.lblResultsGen_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_6.Location = New System.Drawing.Point(9, 129)
        Me.lblResultsGen_6.Name = "lblResultsGen_6"
        Me.lblResultsGen_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_6.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_6.TabIndex = 27
        Me.lblResultsGen_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_7.Location = New System.Drawing.Point(9, 147)
        Me.lblResultsGen_7.Name = "lblResultsGen_7"
        Me.lblResultsGen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_7.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_7.TabIndex = 26
        Me.lblResultsGen_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_8.Location = New System.Drawing.Point(9, 165)
        Me.lblResultsGen_8.Name = "lblResultsGen_8"
        Me.lblResultsGen_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_8.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_8.TabIndex = 25
        Me.lblResultsGen_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_9.Location = New System.Drawing.Point(9, 183)
        Me.lblResultsGen_9.Name = "lblResultsGen_9"
        Me.lblResultsGen_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_9.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_9.TabIndex = 24
        Me.lblResultsGen_10.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_10.Location = New System.Drawing.Point(9, 201)
        Me.lblResultsGen_10.Name = "lblResultsGen_10"
        Me.lblResultsGen_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_10.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_10.TabIndex = 23
        Me.lblResultsGen_11.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_11.Location = New System.Drawing.Point(9, 255)
        Me.lblResultsGen_11.Name = "lblResultsGen_11"
        Me.lblResultsGen_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_11.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsGen_11.TabIndex = 22
        Me.lblResultsGen_12.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_12.Location = New System.Drawing.Point(9, 237)
        Me.lblResultsGen_12.Name = "lblResultsGen_12"
        Me.lblResultsGen_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_12.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_12.TabIndex = 21
        Me.lblResultsGen_13.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsGen_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsGen_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsGen_13.Location = New System.Drawing.Point(9, 219)
        Me.lblResultsGen_13.Name = "lblResultsGen_13"
        Me.lblResultsGen_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsGen_13.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsGen_13.TabIndex = 20
        Me.fraResponseData.BackColor = System.Drawing.SystemColors.Control
        Me.fraResponseData.Controls.Add(Me.lblResultsText_12)
        Me.fraResponseData.Controls.Add(Me.lblResultsText_11)
        Me.fraResponseData.Controls.Add(Me.lblResultsText_10)
        Me.fraResponseData.Controls.Add(Me.lblResultsText_0)
        Me.fraResponseData.Controls.Add(Me.lblResultsText_1)
        Me.fraResponseData.Controls.Add(Me.lblResultsText_2)
        Me.fraResponseData.Controls.Add(Me.lblResultsText_3)
        Me.fraResponseData.Controls.Add(Me.lblResultsText_4)
        Me.fraResponseData.Controls.Add(Me.lblResultsText_5)
        Me.fraResponseData.Controls.Add(Me.lblResultsText_6)
        Me.fraResponseData.Controls.Add(Me.lblResultsText_7)
        Me.fraResponseData.Controls.Add(Me.lblResultsText_8)
        Me.fraResponseData.Controls.Add(Me.lblResultsText_9)
        Me.fraResponseData.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.fraResponseData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraResponseData.Location = New System.Drawing.Point(471, 3)
        Me.fraResponseData.Name = "fraResponseData"
        Me.fraResponseData.Padding = New System.Windows.Forms.Padding(0)
        Me.fraResponseData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraResponseData.Size = New System.Drawing.Size(259, 286)
        Me.fraResponseData.TabIndex = 34
        Me.fraResponseData.TabStop = False
        Me.fraResponseData.Text = "Response displacements (mm) "
        Me.lblResultsText_12.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_12.Location = New System.Drawing.Point(9, 237)
        Me.lblResultsText_12.Name = "lblResultsText_12"
        Me.lblResultsText_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_12.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsText_12.TabIndex = 300
        Me.lblResultsText_12.Text = " "
        Me.lblResultsText_11.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_11.Location = New System.Drawing.Point(9, 219)
        Me.lblResultsText_11.Name = "lblResultsText_11"
        Me.lblResultsText_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_11.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsText_11.TabIndex = 299
        Me.lblResultsText_11.Text = " "
        Me.lblResultsText_10.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_10.Location = New System.Drawing.Point(9, 201)
        Me.lblResultsText_10.Name = "lblResultsText_10"
        Me.lblResultsText_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_10.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsText_10.TabIndex = 288
        Me.lblResultsText_10.Text = " "
        Me.lblResultsText_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_0.Location = New System.Drawing.Point(9, 21)
        Me.lblResultsText_0.Name = "lblResultsText_0"
        Me.lblResultsText_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_0.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsText_0.TabIndex = 44
        Me.lblResultsText_0.Text = " "
        Me.lblResultsText_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_1.Location = New System.Drawing.Point(9, 39)
        Me.lblResultsText_1.Name = "lblResultsText_1"
        Me.lblResultsText_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_1.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsText_1.TabIndex = 43
        Me.lblResultsText_1.Text = " "
        Me.lblResultsText_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_2.Location = New System.Drawing.Point(9, 57)
        Me.lblResultsText_2.Name = "lblResultsText_2"
        Me.lblResultsText_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_2.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsText_2.TabIndex = 42
        Me.lblResultsText_2.Text = " "
        Me.lblResultsText_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_3.Location = New System.Drawing.Point(9, 75)
        Me.lblResultsText_3.Name = "lblResultsText_3"
        Me.lblResultsText_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_3.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsText_3.TabIndex = 41
        Me.lblResultsText_3.Text = " "
        Me.lblResultsText_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_4.Location = New System.Drawing.Point(9, 93)
        Me.lblResultsText_4.Name = "lblResultsText_4"
        Me.lblResultsText_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_4.Size = New System.Drawing.Size(229, 16)
        Me.lblResultsText_4.TabIndex = 40
        Me.lblResultsText_4.Text = " "
        Me.lblResultsText_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_5.Location = New System.Drawing.Point(9, 111)
        Me.lblResultsText_5.Name = "lblResultsText_5"
        Me.lblResultsText_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_5.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsText_5.TabIndex = 39
        Me.lblResultsText_5.Text = " "
        Me.lblResultsText_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_6.Location = New System.Drawing.Point(9, 129)
        Me.lblResultsText_6.Name = "lblResultsText_6"
        Me.lblResultsText_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_6.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsText_6.TabIndex = 38
        Me.lblResultsText_6.Text = " "
        Me.lblResultsText_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_7.Location = New System.Drawing.Point(9, 147)
        Me.lblResultsText_7.Name = "lblResultsText_7"
        Me.lblResultsText_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_7.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsText_7.TabIndex = 37
        Me.lblResultsText_7.Text = " "
        Me.lblResultsText_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_8.Location = New System.Drawing.Point(9, 165)
        Me.lblResultsText_8.Name = "lblResultsText_8"
        Me.lblResultsText_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_8.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsText_8.TabIndex = 36
        Me.lblResultsText_8.Text = " "
        Me.lblResultsText_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblResultsText_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResultsText_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultsText_9.Location = New System.Drawing.Point(9, 183)
        Me.lblResultsText_9.Name = "lblResultsText_9"
        Me.lblResultsText_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResultsText_9.Size = New System.Drawing.Size(232, 16)
        Me.lblResultsText_9.TabIndex = 35
        Me.lblResultsText_9.Text = " "
        Me.txtDisplayResults.Location = New System.Drawing.Point(78, 315)
        Me.txtDisplayResults.Name = "txtDisplayResults"
        Me.txtDisplayResults.Size = New System.Drawing.Size(307, 52)
        Me.txtDisplayResults.TabIndex = 165
        Me.txtDisplayResults.Text = ""
        Me.txtDisplayResults.Visible = False
        Me.cmdPlotDLF.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlotDLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlotDLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlotDLF.Location = New System.Drawing.Point(525, 306)
        Me.cmdPlotDLF.Name = "cmdPlotDLF"
        Me.cmdPlotDLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlotDLF.Size = New System.Drawing.Size(133, 25)
        Me.cmdPlotDLF.TabIndex = 166
        Me.cmdPlotDLF.Text = "Plot DLF values"
        Me.cmdPlotDLF.UseVisualStyleBackColor = False
        Me.cmdPlotDLF.Visible = False
        Me.cmdViewCalcDetails.BackColor = System.Drawing.SystemColors.Control
        Me.cmdViewCalcDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdViewCalcDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdViewCalcDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdViewCalcDetails.Location = New System.Drawing.Point(525, 339)
        Me.cmdViewCalcDetails.Name = "cmdViewCalcDetails"
        Me.cmdViewCalcDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub
#End Region
End Class
