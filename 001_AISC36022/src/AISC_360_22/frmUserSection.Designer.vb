Namespace AISC_360_22
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserSection
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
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
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents optSymmetry_1 As System.Windows.Forms.RadioButton
	Public WithEvents optSymmetry_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraIshapeSymmetry As System.Windows.Forms.GroupBox
	Public WithEvents optUnits_mm As System.Windows.Forms.RadioButton
	Public WithEvents optUnits_in As System.Windows.Forms.RadioButton
	Public WithEvents fraUnits As System.Windows.Forms.GroupBox
	Public WithEvents cboPreviousSections As System.Windows.Forms.ComboBox
	Public WithEvents cmdApply As System.Windows.Forms.Button
	Public WithEvents Pic_draw As System.Windows.Forms.PictureBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents txtIn_7 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_6 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_5 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_4 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_3 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_2 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_1 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_0 As System.Windows.Forms.TextBox
	Public WithEvents optShape_RHS As System.Windows.Forms.RadioButton
	Public WithEvents optShape_C As System.Windows.Forms.RadioButton
	Public WithEvents optShape_CHS As System.Windows.Forms.RadioButton
	Public WithEvents optShape_UB As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents lbl_7 As System.Windows.Forms.Label
	Public WithEvents lbl_6 As System.Windows.Forms.Label
	Public WithEvents lbl_5 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents lbl_4 As System.Windows.Forms.Label
	Public WithEvents lbl_3 As System.Windows.Forms.Label
	Public WithEvents lbl_2 As System.Windows.Forms.Label
	Public WithEvents lbl_1 As System.Windows.Forms.Label
	Public WithEvents lblSectID As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.optSymmetry_1 = New System.Windows.Forms.RadioButton()
        Me.optSymmetry_0 = New System.Windows.Forms.RadioButton()
        Me.fraIshapeSymmetry = New System.Windows.Forms.GroupBox()
        Me.fraUnits = New System.Windows.Forms.GroupBox()
        Me.optUnits_mm = New System.Windows.Forms.RadioButton()
        Me.optUnits_in = New System.Windows.Forms.RadioButton()
        Me.cboPreviousSections = New System.Windows.Forms.ComboBox()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.Pic_draw = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.txtIn_7 = New System.Windows.Forms.TextBox()
        Me.txtIn_6 = New System.Windows.Forms.TextBox()
        Me.txtIn_5 = New System.Windows.Forms.TextBox()
        Me.txtIn_4 = New System.Windows.Forms.TextBox()
        Me.txtIn_3 = New System.Windows.Forms.TextBox()
        Me.txtIn_2 = New System.Windows.Forms.TextBox()
        Me.txtIn_1 = New System.Windows.Forms.TextBox()
        Me.txtIn_0 = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.optShape_RHS = New System.Windows.Forms.RadioButton()
        Me.optShape_C = New System.Windows.Forms.RadioButton()
        Me.optShape_CHS = New System.Windows.Forms.RadioButton()
        Me.optShape_UB = New System.Windows.Forms.RadioButton()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.lblSectID = New System.Windows.Forms.Label()
        Me.optShape_1 = New System.Windows.Forms.RadioButton()
        Me.fraIshapeSymmetry.SuspendLayout()
        Me.fraUnits.SuspendLayout()
        CType(Me.Pic_draw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'optSymmetry_1
        '
        Me.optSymmetry_1.BackColor = System.Drawing.SystemColors.Control
        Me.optSymmetry_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optSymmetry_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSymmetry_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSymmetry_1.Location = New System.Drawing.Point(90, 19)
        Me.optSymmetry_1.Name = "optSymmetry_1"
        Me.optSymmetry_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSymmetry_1.Size = New System.Drawing.Size(61, 31)
        Me.optSymmetry_1.TabIndex = 28
        Me.optSymmetry_1.TabStop = True
        Me.optSymmetry_1.Text = "Single (minor)"
        Me.ToolTip1.SetToolTip(Me.optSymmetry_1, "The section is only symmetric about its minor axis")
        Me.optSymmetry_1.UseVisualStyleBackColor = False
        '
        'optSymmetry_0
        '
        Me.optSymmetry_0.BackColor = System.Drawing.SystemColors.Control
        Me.optSymmetry_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optSymmetry_0.Checked = True
        Me.optSymmetry_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSymmetry_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSymmetry_0.Location = New System.Drawing.Point(5, 25)
        Me.optSymmetry_0.Name = "optSymmetry_0"
        Me.optSymmetry_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSymmetry_0.Size = New System.Drawing.Size(68, 17)
        Me.optSymmetry_0.TabIndex = 27
        Me.optSymmetry_0.TabStop = True
        Me.optSymmetry_0.Text = "Double (both)"
        Me.ToolTip1.SetToolTip(Me.optSymmetry_0, "The section is symmetric about both primary axes")
        Me.optSymmetry_0.UseVisualStyleBackColor = False
        '
        'fraIshapeSymmetry
        '
        Me.fraIshapeSymmetry.BackColor = System.Drawing.SystemColors.Control
        Me.fraIshapeSymmetry.Controls.Add(Me.optSymmetry_1)
        Me.fraIshapeSymmetry.Controls.Add(Me.optSymmetry_0)
        Me.fraIshapeSymmetry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraIshapeSymmetry.Location = New System.Drawing.Point(12, 196)
        Me.fraIshapeSymmetry.Name = "fraIshapeSymmetry"
        Me.fraIshapeSymmetry.Padding = New System.Windows.Forms.Padding(0)
        Me.fraIshapeSymmetry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraIshapeSymmetry.Size = New System.Drawing.Size(166, 52)
        Me.fraIshapeSymmetry.TabIndex = 26
        Me.fraIshapeSymmetry.TabStop = False
        Me.fraIshapeSymmetry.Text = "I shape axes symmetry"
        '
        'fraUnits
        '
        Me.fraUnits.BackColor = System.Drawing.SystemColors.Control
        Me.fraUnits.Controls.Add(Me.optUnits_mm)
        Me.fraUnits.Controls.Add(Me.optUnits_in)
        Me.fraUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraUnits.Location = New System.Drawing.Point(9, 139)
        Me.fraUnits.Name = "fraUnits"
        Me.fraUnits.Padding = New System.Windows.Forms.Padding(0)
        Me.fraUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraUnits.Size = New System.Drawing.Size(169, 40)
        Me.fraUnits.TabIndex = 23
        Me.fraUnits.TabStop = False
        Me.fraUnits.Text = "Length units"
        '
        'optUnits_mm
        '
        Me.optUnits_mm.BackColor = System.Drawing.SystemColors.Control
        Me.optUnits_mm.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optUnits_mm.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnits_mm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnits_mm.Location = New System.Drawing.Point(82, 18)
        Me.optUnits_mm.Name = "optUnits_mm"
        Me.optUnits_mm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnits_mm.Size = New System.Drawing.Size(72, 16)
        Me.optUnits_mm.TabIndex = 25
        Me.optUnits_mm.Text = "millimetre"
        Me.optUnits_mm.UseVisualStyleBackColor = False
        '
        'optUnits_in
        '
        Me.optUnits_in.BackColor = System.Drawing.SystemColors.Control
        Me.optUnits_in.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optUnits_in.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnits_in.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnits_in.Location = New System.Drawing.Point(8, 18)
        Me.optUnits_in.Name = "optUnits_in"
        Me.optUnits_in.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnits_in.Size = New System.Drawing.Size(68, 16)
        Me.optUnits_in.TabIndex = 24
        Me.optUnits_in.Text = "inches"
        Me.optUnits_in.UseVisualStyleBackColor = False
        '
        'cboPreviousSections
        '
        Me.cboPreviousSections.BackColor = System.Drawing.SystemColors.Window
        Me.cboPreviousSections.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPreviousSections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPreviousSections.Location = New System.Drawing.Point(345, 12)
        Me.cboPreviousSections.Name = "cboPreviousSections"
        Me.cboPreviousSections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPreviousSections.Size = New System.Drawing.Size(181, 21)
        Me.cboPreviousSections.TabIndex = 0
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(342, 221)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(98, 27)
        Me.cmdApply.TabIndex = 22
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'Pic_draw
        '
        Me.Pic_draw.BackColor = System.Drawing.Color.White
        Me.Pic_draw.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic_draw.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_draw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic_draw.Location = New System.Drawing.Point(441, 71)
        Me.Pic_draw.Name = "Pic_draw"
        Me.Pic_draw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic_draw.Size = New System.Drawing.Size(130, 130)
        Me.Pic_draw.TabIndex = 20
        Me.Pic_draw.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(201, 221)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(92, 27)
        Me.cmdCancel.TabIndex = 17
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'txtIn_7
        '
        Me.txtIn_7.AcceptsReturn = True
        Me.txtIn_7.BackColor = System.Drawing.Color.White
        Me.txtIn_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_7.Location = New System.Drawing.Point(342, 184)
        Me.txtIn_7.MaxLength = 0
        Me.txtIn_7.Name = "txtIn_7"
        Me.txtIn_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_7.Size = New System.Drawing.Size(76, 20)
        Me.txtIn_7.TabIndex = 7
        Me.txtIn_7.Text = " "
        '
        'txtIn_6
        '
        Me.txtIn_6.AcceptsReturn = True
        Me.txtIn_6.BackColor = System.Drawing.Color.White
        Me.txtIn_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_6.Location = New System.Drawing.Point(342, 156)
        Me.txtIn_6.MaxLength = 0
        Me.txtIn_6.Name = "txtIn_6"
        Me.txtIn_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_6.Size = New System.Drawing.Size(76, 20)
        Me.txtIn_6.TabIndex = 6
        Me.txtIn_6.Text = " "
        '
        'txtIn_5
        '
        Me.txtIn_5.AcceptsReturn = True
        Me.txtIn_5.BackColor = System.Drawing.Color.White
        Me.txtIn_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_5.Location = New System.Drawing.Point(342, 135)
        Me.txtIn_5.MaxLength = 0
        Me.txtIn_5.Name = "txtIn_5"
        Me.txtIn_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_5.Size = New System.Drawing.Size(76, 20)
        Me.txtIn_5.TabIndex = 5
        Me.txtIn_5.Text = " "
        '
        'txtIn_4
        '
        Me.txtIn_4.AcceptsReturn = True
        Me.txtIn_4.BackColor = System.Drawing.Color.White
        Me.txtIn_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_4.Location = New System.Drawing.Point(342, 114)
        Me.txtIn_4.MaxLength = 0
        Me.txtIn_4.Name = "txtIn_4"
        Me.txtIn_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_4.Size = New System.Drawing.Size(76, 20)
        Me.txtIn_4.TabIndex = 4
        Me.txtIn_4.Text = " "
        '
        'txtIn_3
        '
        Me.txtIn_3.AcceptsReturn = True
        Me.txtIn_3.BackColor = System.Drawing.Color.White
        Me.txtIn_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_3.Location = New System.Drawing.Point(342, 93)
        Me.txtIn_3.MaxLength = 0
        Me.txtIn_3.Name = "txtIn_3"
        Me.txtIn_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_3.Size = New System.Drawing.Size(76, 20)
        Me.txtIn_3.TabIndex = 3
        Me.txtIn_3.Text = " "
        '
        'txtIn_2
        '
        Me.txtIn_2.AcceptsReturn = True
        Me.txtIn_2.BackColor = System.Drawing.Color.White
        Me.txtIn_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_2.Location = New System.Drawing.Point(342, 72)
        Me.txtIn_2.MaxLength = 0
        Me.txtIn_2.Name = "txtIn_2"
        Me.txtIn_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_2.Size = New System.Drawing.Size(76, 20)
        Me.txtIn_2.TabIndex = 2
        Me.txtIn_2.Text = " "
        '
        'txtIn_1
        '
        Me.txtIn_1.AcceptsReturn = True
        Me.txtIn_1.BackColor = System.Drawing.Color.White
        Me.txtIn_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_1.Location = New System.Drawing.Point(342, 51)
        Me.txtIn_1.MaxLength = 0
        Me.txtIn_1.Name = "txtIn_1"
        Me.txtIn_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_1.Size = New System.Drawing.Size(76, 20)
        Me.txtIn_1.TabIndex = 1
        Me.txtIn_1.Text = " "
        '
        'txtIn_0
        '
        Me.txtIn_0.AcceptsReturn = True
        Me.txtIn_0.BackColor = System.Drawing.Color.White
        Me.txtIn_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIn_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_0.Location = New System.Drawing.Point(344, 12)
        Me.txtIn_0.MaxLength = 0
        Me.txtIn_0.Name = "txtIn_0"
        Me.txtIn_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_0.Size = New System.Drawing.Size(153, 20)
        Me.txtIn_0.TabIndex = 16
        Me.txtIn_0.Text = " "
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optShape_RHS)
        Me.Frame1.Controls.Add(Me.optShape_C)
        Me.Frame1.Controls.Add(Me.optShape_CHS)
        Me.Frame1.Controls.Add(Me.optShape_UB)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(170, 115)
        Me.Frame1.TabIndex = 8
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Select section shape"
        '
        'optShape_RHS
        '
        Me.optShape_RHS.BackColor = System.Drawing.SystemColors.Control
        Me.optShape_RHS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optShape_RHS.Cursor = System.Windows.Forms.Cursors.Default
        Me.optShape_RHS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optShape_RHS.Location = New System.Drawing.Point(9, 66)
        Me.optShape_RHS.Name = "optShape_RHS"
        Me.optShape_RHS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optShape_RHS.Size = New System.Drawing.Size(146, 18)
        Me.optShape_RHS.TabIndex = 19
        Me.optShape_RHS.TabStop = True
        Me.optShape_RHS.Text = "Hollow sections       ( [] )"
        Me.optShape_RHS.UseVisualStyleBackColor = False
        '
        'optShape_C
        '
        Me.optShape_C.BackColor = System.Drawing.SystemColors.Control
        Me.optShape_C.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optShape_C.Cursor = System.Windows.Forms.Cursors.Default
        Me.optShape_C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optShape_C.Location = New System.Drawing.Point(9, 42)
        Me.optShape_C.Name = "optShape_C"
        Me.optShape_C.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optShape_C.Size = New System.Drawing.Size(146, 18)
        Me.optShape_C.TabIndex = 18
        Me.optShape_C.TabStop = True
        Me.optShape_C.Text = "Channel                  ( [ )"
        Me.optShape_C.UseVisualStyleBackColor = False
        '
        'optShape_CHS
        '
        Me.optShape_CHS.BackColor = System.Drawing.SystemColors.Control
        Me.optShape_CHS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optShape_CHS.Cursor = System.Windows.Forms.Cursors.Default
        Me.optShape_CHS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optShape_CHS.Location = New System.Drawing.Point(9, 90)
        Me.optShape_CHS.Name = "optShape_CHS"
        Me.optShape_CHS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optShape_CHS.Size = New System.Drawing.Size(146, 18)
        Me.optShape_CHS.TabIndex = 10
        Me.optShape_CHS.TabStop = True
        Me.optShape_CHS.Text = "CHS, pipe               ( O )"
        Me.optShape_CHS.UseVisualStyleBackColor = False
        '
        'optShape_UB
        '
        Me.optShape_UB.BackColor = System.Drawing.SystemColors.Control
        Me.optShape_UB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optShape_UB.Checked = True
        Me.optShape_UB.Cursor = System.Windows.Forms.Cursors.Default
        Me.optShape_UB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optShape_UB.Location = New System.Drawing.Point(9, 18)
        Me.optShape_UB.Name = "optShape_UB"
        Me.optShape_UB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optShape_UB.Size = New System.Drawing.Size(146, 18)
        Me.optShape_UB.TabIndex = 9
        Me.optShape_UB.TabStop = True
        Me.optShape_UB.Text = "I shape (UB, W etc) ( I )"
        Me.optShape_UB.UseVisualStyleBackColor = False
        '
        'lbl_7
        '
        Me.lbl_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_7.Location = New System.Drawing.Point(201, 178)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_7.Size = New System.Drawing.Size(133, 43)
        Me.lbl_7.TabIndex = 31
        Me.lbl_7.Text = "Web stiffener spacing .  Leave blank for no stiff's"
        '
        'lbl_6
        '
        Me.lbl_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_6.Location = New System.Drawing.Point(201, 159)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_6.Size = New System.Drawing.Size(130, 13)
        Me.lbl_6.TabIndex = 30
        Me.lbl_6.Text = "TF2"
        '
        'lbl_5
        '
        Me.lbl_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_5.Location = New System.Drawing.Point(201, 138)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_5.Size = New System.Drawing.Size(130, 13)
        Me.lbl_5.TabIndex = 29
        Me.lbl_5.Text = "BF2"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(441, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(130, 20)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Section proportions"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_4
        '
        Me.lbl_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_4.Location = New System.Drawing.Point(201, 117)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_4.Size = New System.Drawing.Size(130, 13)
        Me.lbl_4.TabIndex = 15
        Me.lbl_4.Text = "TF or TF1"
        '
        'lbl_3
        '
        Me.lbl_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_3.Location = New System.Drawing.Point(201, 96)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_3.Size = New System.Drawing.Size(130, 13)
        Me.lbl_3.TabIndex = 14
        Me.lbl_3.Text = "BF or BF1"
        '
        'lbl_2
        '
        Me.lbl_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_2.Location = New System.Drawing.Point(201, 75)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_2.Size = New System.Drawing.Size(130, 13)
        Me.lbl_2.TabIndex = 13
        Me.lbl_2.Text = "tw"
        '
        'lbl_1
        '
        Me.lbl_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_1.Location = New System.Drawing.Point(201, 54)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_1.Size = New System.Drawing.Size(130, 13)
        Me.lbl_1.TabIndex = 12
        Me.lbl_1.Text = "D"
        '
        'lblSectID
        '
        Me.lblSectID.BackColor = System.Drawing.SystemColors.Control
        Me.lblSectID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSectID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSectID.Location = New System.Drawing.Point(201, 12)
        Me.lblSectID.Name = "lblSectID"
        Me.lblSectID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSectID.Size = New System.Drawing.Size(137, 33)
        Me.lblSectID.TabIndex = 11
        Me.lblSectID.Text = "section ID"
        '
        'optShape_1
        '
        Me.optShape_1.BackColor = System.Drawing.SystemColors.Control
        Me.optShape_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optShape_1.Checked = True
        Me.optShape_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optShape_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optShape_1.Location = New System.Drawing.Point(9, 18)
        Me.optShape_1.Name = "optShape_1"
        Me.optShape_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optShape_1.Size = New System.Drawing.Size(146, 18)
        Me.optShape_1.TabIndex = 9
        Me.optShape_1.TabStop = True
        Me.optShape_1.Text = "I shape (UB, W etc) ( I )"
        Me.optShape_1.UseVisualStyleBackColor = False
        '
        'frmUserSection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(586, 263)
        Me.ControlBox = False
        Me.Controls.Add(Me.fraIshapeSymmetry)
        Me.Controls.Add(Me.fraUnits)
        Me.Controls.Add(Me.cboPreviousSections)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.Pic_draw)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtIn_7)
        Me.Controls.Add(Me.txtIn_6)
        Me.Controls.Add(Me.txtIn_5)
        Me.Controls.Add(Me.txtIn_4)
        Me.Controls.Add(Me.txtIn_3)
        Me.Controls.Add(Me.txtIn_2)
        Me.Controls.Add(Me.txtIn_1)
        Me.Controls.Add(Me.txtIn_0)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.lbl_7)
        Me.Controls.Add(Me.lbl_6)
        Me.Controls.Add(Me.lbl_5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.lblSectID)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(80, 39)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserSection"
        Me.Padding = New System.Windows.Forms.Padding(3, 3, 3, 4)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Direct section data input"
        Me.fraIshapeSymmetry.ResumeLayout(False)
        Me.fraUnits.ResumeLayout(False)
        CType(Me.Pic_draw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public WithEvents optShape_1 As System.Windows.Forms.RadioButton
#End Region 
End Class
End Namespace
