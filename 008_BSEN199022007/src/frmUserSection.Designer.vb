<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserSection
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents optUnits_mm As System.Windows.Forms.RadioButton
	Public WithEvents optUnits_inch As System.Windows.Forms.RadioButton
	Public WithEvents fraUnits As System.Windows.Forms.GroupBox
	Public WithEvents cboPreviousSections As System.Windows.Forms.ComboBox
	Public WithEvents cmdFinished_1 As System.Windows.Forms.Button
	Public WithEvents txtIn_9 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_8 As System.Windows.Forms.TextBox
	Public WithEvents Pic_draw As System.Windows.Forms.PictureBox
	Public WithEvents cmdFinished_0 As System.Windows.Forms.Button
	Public WithEvents txtIn_11 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_10 As System.Windows.Forms.TextBox
	Public WithEvents txtIn_12 As System.Windows.Forms.TextBox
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
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lbl_PG As System.Windows.Forms.Label
	Public WithEvents lblSy As System.Windows.Forms.Label
	Public WithEvents lblSx As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents lblH As System.Windows.Forms.Label
	Public WithEvents lbldescIw As System.Windows.Forms.Label
	Public WithEvents lblJ As System.Windows.Forms.Label
	Public WithEvents lbldescJ As System.Windows.Forms.Label
	Public WithEvents lbldescP As System.Windows.Forms.Label
	Public WithEvents lblIy As System.Windows.Forms.Label
	Public WithEvents lblIx As System.Windows.Forms.Label
	Public WithEvents lblArea As System.Windows.Forms.Label
	Public WithEvents lbltw As System.Windows.Forms.Label
	Public WithEvents lblTf As System.Windows.Forms.Label
	Public WithEvents lblBreadth As System.Windows.Forms.Label
	Public WithEvents lblDepth As System.Windows.Forms.Label
	Public WithEvents lblSectID As System.Windows.Forms.Label
	Public WithEvents lblShapes As System.Windows.Forms.Label
	Public WithEvents lblInput As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fraUnits = New System.Windows.Forms.GroupBox
		Me.optUnits_mm = New System.Windows.Forms.RadioButton
		Me.optUnits_inch = New System.Windows.Forms.RadioButton
		Me.cboPreviousSections = New System.Windows.Forms.ComboBox
		Me.cmdFinished_1 = New System.Windows.Forms.Button
		Me.txtIn_9 = New System.Windows.Forms.TextBox
		Me.txtIn_8 = New System.Windows.Forms.TextBox
		Me.Pic_draw = New System.Windows.Forms.PictureBox
		Me.cmdFinished_0 = New System.Windows.Forms.Button
		Me.txtIn_11 = New System.Windows.Forms.TextBox
		Me.txtIn_10 = New System.Windows.Forms.TextBox
		Me.txtIn_12 = New System.Windows.Forms.TextBox
		Me.txtIn_7 = New System.Windows.Forms.TextBox
		Me.txtIn_6 = New System.Windows.Forms.TextBox
		Me.txtIn_5 = New System.Windows.Forms.TextBox
		Me.txtIn_4 = New System.Windows.Forms.TextBox
		Me.txtIn_3 = New System.Windows.Forms.TextBox
		Me.txtIn_2 = New System.Windows.Forms.TextBox
		Me.txtIn_1 = New System.Windows.Forms.TextBox
		Me.txtIn_0 = New System.Windows.Forms.TextBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.optShape_RHS = New System.Windows.Forms.RadioButton
		Me.optShape_C = New System.Windows.Forms.RadioButton
		Me.optShape_CHS = New System.Windows.Forms.RadioButton
		Me.optShape_UB = New System.Windows.Forms.RadioButton
		Me.Label4 = New System.Windows.Forms.Label
		Me.lbl_PG = New System.Windows.Forms.Label
		Me.lblSy = New System.Windows.Forms.Label
		Me.lblSx = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.lblH = New System.Windows.Forms.Label
		Me.lbldescIw = New System.Windows.Forms.Label
		Me.lblJ = New System.Windows.Forms.Label
		Me.lbldescJ = New System.Windows.Forms.Label
		Me.lbldescP = New System.Windows.Forms.Label
		Me.lblIy = New System.Windows.Forms.Label
		Me.lblIx = New System.Windows.Forms.Label
		Me.lblArea = New System.Windows.Forms.Label
		Me.lbltw = New System.Windows.Forms.Label
		Me.lblTf = New System.Windows.Forms.Label
		Me.lblBreadth = New System.Windows.Forms.Label
		Me.lblDepth = New System.Windows.Forms.Label
		Me.lblSectID = New System.Windows.Forms.Label
		Me.lblShapes = New System.Windows.Forms.Label
		Me.lblInput = New System.Windows.Forms.Label
		Me.fraUnits.SuspendLayout()
		CType(Me.Pic_draw, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		Me.fraUnits.BackColor = System.Drawing.SystemColors.Control
		Me.fraUnits.Controls.Add(Me.optUnits_mm)
		Me.fraUnits.Controls.Add(Me.optUnits_inch)
		Me.fraUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraUnits.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraUnits.Location = New System.Drawing.Point(9, 141)
		Me.fraUnits.Name = "fraUnits"
		Me.fraUnits.Padding = New System.Windows.Forms.Padding(0)
		Me.fraUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraUnits.Size = New System.Drawing.Size(169, 40)
		Me.fraUnits.TabIndex = 42
		Me.fraUnits.TabStop = False
		Me.fraUnits.Text = "Length units"
		Me.optUnits_mm.BackColor = System.Drawing.SystemColors.Control
		Me.optUnits_mm.Checked = True
		Me.optUnits_mm.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnits_mm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUnits_mm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnits_mm.Location = New System.Drawing.Point(87, 18)
		Me.optUnits_mm.Name = "optUnits_mm"
		Me.optUnits_mm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnits_mm.Size = New System.Drawing.Size(79, 16)
		Me.optUnits_mm.TabIndex = 44
		Me.optUnits_mm.TabStop = True
		Me.optUnits_mm.Text = "millimetre"
		Me.optUnits_mm.UseVisualStyleBackColor = False
		Me.optUnits_inch.BackColor = System.Drawing.SystemColors.Control
		Me.optUnits_inch.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnits_inch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUnits_inch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnits_inch.Location = New System.Drawing.Point(18, 18)
		Me.optUnits_inch.Name = "optUnits_inch"
		Me.optUnits_inch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnits_inch.Size = New System.Drawing.Size(79, 16)
		Me.optUnits_inch.TabIndex = 43
		Me.optUnits_inch.TabStop = True
		Me.optUnits_inch.Text = "inches"
		Me.optUnits_inch.UseVisualStyleBackColor = False
		Me.cboPreviousSections.BackColor = System.Drawing.SystemColors.Window
		Me.cboPreviousSections.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboPreviousSections.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPreviousSections.Location = New System.Drawing.Point(344, 12)
		Me.cboPreviousSections.Name = "cboPreviousSections"
		Me.cboPreviousSections.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboPreviousSections.Size = New System.Drawing.Size(181, 21)
		Me.cboPreviousSections.TabIndex = 0
		Me.cmdFinished_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFinished_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFinished_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFinished_1.Location = New System.Drawing.Point(320, 187)
		Me.cmdFinished_1.Name = "cmdFinished_1"
		Me.cmdFinished_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFinished_1.Size = New System.Drawing.Size(98, 27)
		Me.cmdFinished_1.TabIndex = 41
		Me.cmdFinished_1.Text = "Apply"
		Me.cmdFinished_1.UseVisualStyleBackColor = True
		Me.txtIn_9.AcceptsReturn = True
		Me.txtIn_9.BackColor = System.Drawing.SystemColors.Window
		Me.txtIn_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIn_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIn_9.Location = New System.Drawing.Point(344, 280)
		Me.txtIn_9.MaxLength = 0
		Me.txtIn_9.Name = "txtIn_9"
		Me.txtIn_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIn_9.Size = New System.Drawing.Size(73, 20)
		Me.txtIn_9.TabIndex = 9
		Me.txtIn_9.Text = " "
		Me.txtIn_9.Visible = False
		Me.txtIn_8.AcceptsReturn = True
		Me.txtIn_8.BackColor = System.Drawing.SystemColors.Window
		Me.txtIn_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIn_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIn_8.Location = New System.Drawing.Point(344, 256)
		Me.txtIn_8.MaxLength = 0
		Me.txtIn_8.Name = "txtIn_8"
		Me.txtIn_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIn_8.Size = New System.Drawing.Size(73, 20)
		Me.txtIn_8.TabIndex = 8
		Me.txtIn_8.Text = " "
		Me.txtIn_8.Visible = False
		Me.Pic_draw.BackColor = System.Drawing.Color.White
		Me.Pic_draw.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Pic_draw.Cursor = System.Windows.Forms.Cursors.Default
		Me.Pic_draw.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Pic_draw.Location = New System.Drawing.Point(441, 71)
		Me.Pic_draw.Name = "Pic_draw"
		Me.Pic_draw.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pic_draw.Size = New System.Drawing.Size(123, 123)
		Me.Pic_draw.TabIndex = 36
		Me.Pic_draw.TabStop = False
		Me.cmdFinished_0.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFinished_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFinished_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFinished_0.Location = New System.Drawing.Point(186, 187)
		Me.cmdFinished_0.Name = "cmdFinished_0"
		Me.cmdFinished_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFinished_0.Size = New System.Drawing.Size(92, 27)
		Me.cmdFinished_0.TabIndex = 32
		Me.cmdFinished_0.Text = "Cancel"
		Me.cmdFinished_0.UseVisualStyleBackColor = True
		Me.txtIn_11.AcceptsReturn = True
		Me.txtIn_11.BackColor = System.Drawing.Color.White
		Me.txtIn_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIn_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIn_11.Location = New System.Drawing.Point(344, 352)
		Me.txtIn_11.MaxLength = 0
		Me.txtIn_11.Name = "txtIn_11"
		Me.txtIn_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIn_11.Size = New System.Drawing.Size(73, 20)
		Me.txtIn_11.TabIndex = 11
		Me.txtIn_11.Text = " "
		Me.txtIn_11.Visible = False
		Me.txtIn_10.AcceptsReturn = True
		Me.txtIn_10.BackColor = System.Drawing.Color.White
		Me.txtIn_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIn_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIn_10.Location = New System.Drawing.Point(344, 312)
		Me.txtIn_10.MaxLength = 0
		Me.txtIn_10.Name = "txtIn_10"
		Me.txtIn_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIn_10.Size = New System.Drawing.Size(73, 20)
		Me.txtIn_10.TabIndex = 10
		Me.txtIn_10.Text = " "
		Me.txtIn_10.Visible = False
		Me.txtIn_12.AcceptsReturn = True
		Me.txtIn_12.BackColor = System.Drawing.Color.White
		Me.txtIn_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIn_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIn_12.Location = New System.Drawing.Point(342, 144)
		Me.txtIn_12.MaxLength = 0
		Me.txtIn_12.Name = "txtIn_12"
		Me.txtIn_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIn_12.Size = New System.Drawing.Size(76, 20)
		Me.txtIn_12.TabIndex = 12
		Me.txtIn_12.Text = " "
		Me.txtIn_7.AcceptsReturn = True
		Me.txtIn_7.BackColor = System.Drawing.Color.White
		Me.txtIn_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIn_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIn_7.Location = New System.Drawing.Point(344, 232)
		Me.txtIn_7.MaxLength = 0
		Me.txtIn_7.Name = "txtIn_7"
		Me.txtIn_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIn_7.Size = New System.Drawing.Size(73, 20)
		Me.txtIn_7.TabIndex = 7
		Me.txtIn_7.Text = " "
		Me.txtIn_7.Visible = False
		Me.txtIn_6.AcceptsReturn = True
		Me.txtIn_6.BackColor = System.Drawing.Color.White
		Me.txtIn_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIn_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIn_6.Location = New System.Drawing.Point(344, 208)
		Me.txtIn_6.MaxLength = 0
		Me.txtIn_6.Name = "txtIn_6"
		Me.txtIn_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIn_6.Size = New System.Drawing.Size(73, 20)
		Me.txtIn_6.TabIndex = 6
		Me.txtIn_6.Text = " "
		Me.txtIn_6.Visible = False
		Me.txtIn_5.AcceptsReturn = True
		Me.txtIn_5.BackColor = System.Drawing.Color.White
		Me.txtIn_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIn_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIn_5.Location = New System.Drawing.Point(344, 184)
		Me.txtIn_5.MaxLength = 0
		Me.txtIn_5.Name = "txtIn_5"
		Me.txtIn_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIn_5.Size = New System.Drawing.Size(73, 20)
		Me.txtIn_5.TabIndex = 5
		Me.txtIn_5.Text = " "
		Me.txtIn_5.Visible = False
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
		Me.txtIn_0.TabIndex = 31
		Me.txtIn_0.Text = " "
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.optShape_RHS)
		Me.Frame1.Controls.Add(Me.optShape_C)
		Me.Frame1.Controls.Add(Me.optShape_CHS)
		Me.Frame1.Controls.Add(Me.optShape_UB)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 12)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(169, 121)
		Me.Frame1.TabIndex = 13
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Select section shape"
		Me.optShape_RHS.BackColor = System.Drawing.SystemColors.Control
		Me.optShape_RHS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optShape_RHS.Cursor = System.Windows.Forms.Cursors.Default
		Me.optShape_RHS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optShape_RHS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShape_RHS.Location = New System.Drawing.Point(8, 72)
		Me.optShape_RHS.Name = "optShape_RHS"
		Me.optShape_RHS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optShape_RHS.Size = New System.Drawing.Size(145, 17)
		Me.optShape_RHS.TabIndex = 35
		Me.optShape_RHS.TabStop = True
		Me.optShape_RHS.Text = "Hollow sections       ( [] )"
		Me.optShape_RHS.UseVisualStyleBackColor = False
		Me.optShape_C.BackColor = System.Drawing.SystemColors.Control
		Me.optShape_C.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optShape_C.Cursor = System.Windows.Forms.Cursors.Default
		Me.optShape_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optShape_C.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShape_C.Location = New System.Drawing.Point(8, 48)
		Me.optShape_C.Name = "optShape_C"
		Me.optShape_C.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optShape_C.Size = New System.Drawing.Size(145, 17)
		Me.optShape_C.TabIndex = 34
		Me.optShape_C.TabStop = True
		Me.optShape_C.Text = "Channel                   ( [ )"
		Me.optShape_C.UseVisualStyleBackColor = False
		Me.optShape_CHS.BackColor = System.Drawing.SystemColors.Control
		Me.optShape_CHS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optShape_CHS.Cursor = System.Windows.Forms.Cursors.Default
		Me.optShape_CHS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optShape_CHS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShape_CHS.Location = New System.Drawing.Point(8, 96)
		Me.optShape_CHS.Name = "optShape_CHS"
		Me.optShape_CHS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optShape_CHS.Size = New System.Drawing.Size(145, 17)
		Me.optShape_CHS.TabIndex = 15
		Me.optShape_CHS.TabStop = True
		Me.optShape_CHS.Text = "CHS, pipe               ( O )"
		Me.optShape_CHS.UseVisualStyleBackColor = False
		Me.optShape_UB.BackColor = System.Drawing.SystemColors.Control
		Me.optShape_UB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optShape_UB.Checked = True
		Me.optShape_UB.Cursor = System.Windows.Forms.Cursors.Default
		Me.optShape_UB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optShape_UB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShape_UB.Location = New System.Drawing.Point(8, 24)
		Me.optShape_UB.Name = "optShape_UB"
		Me.optShape_UB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optShape_UB.Size = New System.Drawing.Size(145, 17)
		Me.optShape_UB.TabIndex = 14
		Me.optShape_UB.TabStop = True
		Me.optShape_UB.Text = "I shape (UB, W etc) ( I )"
		Me.optShape_UB.UseVisualStyleBackColor = False
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(12, 336)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(145, 71)
		Me.Label4.TabIndex = 33
		Me.Label4.Text = "Fields marked  #  MUST be given positive, non-zero values. Other fields are optio" & _
		"nal. If left blank they will be calculated by the program."
		Me.Label4.Visible = False
		Me.lbl_PG.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_PG.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_PG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_PG.Location = New System.Drawing.Point(457, 220)
		Me.lbl_PG.Name = "lbl_PG"
		Me.lbl_PG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_PG.Size = New System.Drawing.Size(113, 137)
		Me.lbl_PG.TabIndex = 40
		Me.lbl_PG.Text = " "
		Me.lbl_PG.Visible = False
		Me.lblSy.BackColor = System.Drawing.SystemColors.Control
		Me.lblSy.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblSy.Location = New System.Drawing.Point(200, 280)
		Me.lblSy.Name = "lblSy"
		Me.lblSy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSy.Size = New System.Drawing.Size(141, 17)
		Me.lblSy.TabIndex = 39
		Me.lblSy.Text = "Plastic, minor          (mm^3)"
		Me.lblSy.Visible = False
		Me.lblSx.BackColor = System.Drawing.SystemColors.Control
		Me.lblSx.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblSx.Location = New System.Drawing.Point(200, 256)
		Me.lblSx.Name = "lblSx"
		Me.lblSx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSx.Size = New System.Drawing.Size(137, 17)
		Me.lblSx.TabIndex = 38
		Me.lblSx.Text = "Plastic, major           (mm^3)"
		Me.lblSx.Visible = False
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(441, 50)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(123, 20)
		Me.Label5.TabIndex = 37
		Me.Label5.Text = "Section proportions"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblH.BackColor = System.Drawing.SystemColors.Control
		Me.lblH.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblH.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblH.Location = New System.Drawing.Point(200, 360)
		Me.lblH.Name = "lblH"
		Me.lblH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblH.Size = New System.Drawing.Size(137, 17)
		Me.lblH.TabIndex = 30
		Me.lblH.Text = "Iw                             (mm^6)"
		Me.lblH.Visible = False
		Me.lbldescIw.BackColor = System.Drawing.SystemColors.Control
		Me.lbldescIw.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbldescIw.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbldescIw.Location = New System.Drawing.Point(200, 344)
		Me.lbldescIw.Name = "lbldescIw"
		Me.lbldescIw.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbldescIw.Size = New System.Drawing.Size(113, 17)
		Me.lbldescIw.TabIndex = 29
		Me.lbldescIw.Text = "Warping constant"
		Me.lbldescIw.Visible = False
		Me.lblJ.BackColor = System.Drawing.SystemColors.Control
		Me.lblJ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblJ.Location = New System.Drawing.Point(200, 320)
		Me.lblJ.Name = "lblJ"
		Me.lblJ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJ.Size = New System.Drawing.Size(137, 17)
		Me.lblJ.TabIndex = 28
		Me.lblJ.Text = "J                              (mm^4)"
		Me.lblJ.Visible = False
		Me.lbldescJ.BackColor = System.Drawing.SystemColors.Control
		Me.lbldescJ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbldescJ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbldescJ.Location = New System.Drawing.Point(200, 304)
		Me.lbldescJ.Name = "lbldescJ"
		Me.lbldescJ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbldescJ.Size = New System.Drawing.Size(97, 17)
		Me.lbldescJ.TabIndex = 27
		Me.lbldescJ.Text = "Torsion constant"
		Me.lbldescJ.Visible = False
		Me.lbldescP.BackColor = System.Drawing.SystemColors.Control
		Me.lbldescP.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbldescP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbldescP.Location = New System.Drawing.Point(200, 141)
		Me.lbldescP.Name = "lbldescP"
		Me.lbldescP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbldescP.Size = New System.Drawing.Size(129, 40)
		Me.lbldescP.TabIndex = 26
		Me.lbldescP.Text = "Web stiffener spacing.  Leave blank for no stiff's"
		Me.lblIy.BackColor = System.Drawing.SystemColors.Control
		Me.lblIy.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblIy.Location = New System.Drawing.Point(200, 232)
		Me.lblIy.Name = "lblIy"
		Me.lblIy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIy.Size = New System.Drawing.Size(137, 17)
		Me.lblIy.TabIndex = 25
		Me.lblIy.Text = "I minor axis              (mm^4)"
		Me.lblIy.Visible = False
		Me.lblIx.BackColor = System.Drawing.SystemColors.Control
		Me.lblIx.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblIx.Location = New System.Drawing.Point(200, 208)
		Me.lblIx.Name = "lblIx"
		Me.lblIx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIx.Size = New System.Drawing.Size(137, 17)
		Me.lblIx.TabIndex = 24
		Me.lblIx.Text = "I major axis              (mm^4)"
		Me.lblIx.Visible = False
		Me.lblArea.BackColor = System.Drawing.SystemColors.Control
		Me.lblArea.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblArea.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblArea.Location = New System.Drawing.Point(200, 184)
		Me.lblArea.Name = "lblArea"
		Me.lblArea.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblArea.Size = New System.Drawing.Size(137, 17)
		Me.lblArea.TabIndex = 23
		Me.lblArea.Text = "Area                        (mm^2)"
		Me.lblArea.Visible = False
		Me.lbltw.BackColor = System.Drawing.SystemColors.Control
		Me.lbltw.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbltw.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbltw.Location = New System.Drawing.Point(200, 115)
		Me.lbltw.Name = "lbltw"
		Me.lbltw.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbltw.Size = New System.Drawing.Size(129, 17)
		Me.lbltw.TabIndex = 22
		Me.lbltw.Text = "Web thickness        (mm)"
		Me.lblTf.BackColor = System.Drawing.SystemColors.Control
		Me.lblTf.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTf.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblTf.Location = New System.Drawing.Point(200, 94)
		Me.lblTf.Name = "lblTf"
		Me.lblTf.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTf.Size = New System.Drawing.Size(140, 16)
		Me.lblTf.TabIndex = 21
		Me.lblTf.Text = "Flange thickness     (mm)"
		Me.lblBreadth.BackColor = System.Drawing.SystemColors.Control
		Me.lblBreadth.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBreadth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblBreadth.Location = New System.Drawing.Point(200, 73)
		Me.lblBreadth.Name = "lblBreadth"
		Me.lblBreadth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBreadth.Size = New System.Drawing.Size(134, 17)
		Me.lblBreadth.TabIndex = 20
		Me.lblBreadth.Text = "flang B/tw"
		Me.lblDepth.BackColor = System.Drawing.SystemColors.Control
		Me.lblDepth.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDepth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblDepth.Location = New System.Drawing.Point(200, 52)
		Me.lblDepth.Name = "lblDepth"
		Me.lblDepth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDepth.Size = New System.Drawing.Size(131, 17)
		Me.lblDepth.TabIndex = 19
		Me.lblDepth.Text = "Total depth/dia"
		Me.lblSectID.BackColor = System.Drawing.SystemColors.Control
		Me.lblSectID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblSectID.Location = New System.Drawing.Point(201, 12)
		Me.lblSectID.Name = "lblSectID"
		Me.lblSectID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectID.Size = New System.Drawing.Size(137, 33)
		Me.lblSectID.TabIndex = 18
		Me.lblSectID.Text = "section ID"
		Me.lblShapes.BackColor = System.Drawing.SystemColors.Control
		Me.lblShapes.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShapes.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblShapes.Location = New System.Drawing.Point(24, 258)
		Me.lblShapes.Name = "lblShapes"
		Me.lblShapes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShapes.Size = New System.Drawing.Size(33, 65)
		Me.lblShapes.TabIndex = 17
		Me.lblShapes.Visible = False
		Me.lblInput.BackColor = System.Drawing.SystemColors.Control
		Me.lblInput.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblInput.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblInput.Location = New System.Drawing.Point(12, 195)
		Me.lblInput.Name = "lblInput"
		Me.lblInput.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblInput.Size = New System.Drawing.Size(137, 57)
		Me.lblInput.TabIndex = 16
		Me.lblInput.Text = "The section identifier MUST include one of the following identifiers (upper or lo" & _
		"wer case).                                       "
		Me.lblInput.Visible = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(582, 226)
		Me.ControlBox = False
		Me.Controls.Add(Me.fraUnits)
		Me.Controls.Add(Me.cboPreviousSections)
		Me.Controls.Add(Me.cmdFinished_1)
		Me.Controls.Add(Me.txtIn_9)
		Me.Controls.Add(Me.txtIn_8)
		Me.Controls.Add(Me.Pic_draw)
		Me.Controls.Add(Me.cmdFinished_0)
		Me.Controls.Add(Me.txtIn_11)
		Me.Controls.Add(Me.txtIn_10)
		Me.Controls.Add(Me.txtIn_12)
		Me.Controls.Add(Me.txtIn_7)
		Me.Controls.Add(Me.txtIn_6)
		Me.Controls.Add(Me.txtIn_5)
		Me.Controls.Add(Me.txtIn_4)
		Me.Controls.Add(Me.txtIn_3)
		Me.Controls.Add(Me.txtIn_2)
		Me.Controls.Add(Me.txtIn_1)
		Me.Controls.Add(Me.txtIn_0)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.lbl_PG)
		Me.Controls.Add(Me.lblSy)
		Me.Controls.Add(Me.lblSx)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.lblH)
		Me.Controls.Add(Me.lbldescIw)
		Me.Controls.Add(Me.lblJ)
		Me.Controls.Add(Me.lbldescJ)
		Me.Controls.Add(Me.lbldescP)
		Me.Controls.Add(Me.lblIy)
		Me.Controls.Add(Me.lblIx)
		Me.Controls.Add(Me.lblArea)
		Me.Controls.Add(Me.lbltw)
		Me.Controls.Add(Me.lblTf)
		Me.Controls.Add(Me.lblBreadth)
		Me.Controls.Add(Me.lblDepth)
		Me.Controls.Add(Me.lblSectID)
		Me.Controls.Add(Me.lblShapes)
		Me.Controls.Add(Me.lblInput)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(80, 39)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmUserSection"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Direct section data input"
		Me.fraUnits.ResumeLayout(False)
		CType(Me.Pic_draw, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
