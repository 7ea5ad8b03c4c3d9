Namespace AISC_360_22
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBoltPryingForces_360
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		IsInitialising = True 'Regularly used extended property
		Try
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
		IsInitialising = False
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBoltPryingForces_360))
		Me.cmdDone = New System.Windows.Forms.Button()
		Me.fraGeneralInput = New System.Windows.Forms.GroupBox()
		Me.fraDesignMethod = New System.Windows.Forms.GroupBox()
		Me.optDesign_ASD = New System.Windows.Forms.RadioButton()
		Me.optDesign_LRFD = New System.Windows.Forms.RadioButton()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.picAngle = New System.Windows.Forms.PictureBox()
		Me.txtInput_0 = New System.Windows.Forms.TextBox()
		Me.txtInput_1 = New System.Windows.Forms.TextBox()
		Me.txtInput_2 = New System.Windows.Forms.TextBox()
		Me.txtInput_3 = New System.Windows.Forms.TextBox()
		Me.txtInput_4 = New System.Windows.Forms.TextBox()
		Me.txtInput_5 = New System.Windows.Forms.TextBox()
		Me.txtInput_6 = New System.Windows.Forms.TextBox()
		Me.picTee = New System.Windows.Forms.PictureBox()
		Me.txtInput_7 = New System.Windows.Forms.TextBox()
		Me.txtInput_8 = New System.Windows.Forms.TextBox()
		Me.lblGeneral_0 = New System.Windows.Forms.Label()
		Me.lblGeneral_1 = New System.Windows.Forms.Label()
		Me._lblGeneral_2 = New System.Windows.Forms.Label()
		Me._lblGeneral_3 = New System.Windows.Forms.Label()
		Me._lblGeneral_4 = New System.Windows.Forms.Label()
		Me._lblGeneral_12 = New System.Windows.Forms.Label()
		Me._lblGeneral_14 = New System.Windows.Forms.Label()
		Me._lblGeneral_5 = New System.Windows.Forms.Label()
		Me._lblGeneral_15 = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.lblResults_0 = New System.Windows.Forms.Label()
		Me.lblGeneral_6 = New System.Windows.Forms.Label()
		Me.lblResults_1 = New System.Windows.Forms.Label()
		Me._lblGeneral_7 = New System.Windows.Forms.Label()
		Me.lblResults_2 = New System.Windows.Forms.Label()
		Me.lblGeneral_8 = New System.Windows.Forms.Label()
		Me.lblResults_3 = New System.Windows.Forms.Label()
		Me._lblGeneral_9 = New System.Windows.Forms.Label()
		Me.lblResults_5 = New System.Windows.Forms.Label()
		Me._lblGeneral_10 = New System.Windows.Forms.Label()
		Me.lblResults_4 = New System.Windows.Forms.Label()
		Me._lblGeneral_11 = New System.Windows.Forms.Label()
		Me.lblResults_6 = New System.Windows.Forms.Label()
		Me.lblError = New System.Windows.Forms.Label()
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
		Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.DlgPrint = New System.Windows.Forms.PrintDialog()
		Me.DlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
		Me.cmdViewCalcDetails = New System.Windows.Forms.Button()
		Me.fraGeneralInput.SuspendLayout()
		Me.fraDesignMethod.SuspendLayout()
		CType(Me.picAngle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picTee, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame2.SuspendLayout()
		Me.MainMenu1.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdDone
		'
		Me.cmdDone.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDone.Location = New System.Drawing.Point(379, 398)
		Me.cmdDone.Name = "cmdDone"
		Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDone.Size = New System.Drawing.Size(97, 25)
		Me.cmdDone.TabIndex = 53
		Me.cmdDone.Text = "Done"
		Me.cmdDone.UseVisualStyleBackColor = False
		'
		'fraGeneralInput
		'
		Me.fraGeneralInput.BackColor = System.Drawing.SystemColors.Control
		Me.fraGeneralInput.Controls.Add(Me.fraDesignMethod)
		Me.fraGeneralInput.Controls.Add(Me.Label1)
		Me.fraGeneralInput.Controls.Add(Me.picAngle)
		Me.fraGeneralInput.Controls.Add(Me.txtInput_0)
		Me.fraGeneralInput.Controls.Add(Me.txtInput_1)
		Me.fraGeneralInput.Controls.Add(Me.txtInput_2)
		Me.fraGeneralInput.Controls.Add(Me.txtInput_3)
		Me.fraGeneralInput.Controls.Add(Me.txtInput_4)
		Me.fraGeneralInput.Controls.Add(Me.txtInput_5)
		Me.fraGeneralInput.Controls.Add(Me.txtInput_6)
		Me.fraGeneralInput.Controls.Add(Me.picTee)
		Me.fraGeneralInput.Controls.Add(Me.txtInput_7)
		Me.fraGeneralInput.Controls.Add(Me.txtInput_8)
		Me.fraGeneralInput.Controls.Add(Me.lblGeneral_0)
		Me.fraGeneralInput.Controls.Add(Me.lblGeneral_1)
		Me.fraGeneralInput.Controls.Add(Me._lblGeneral_2)
		Me.fraGeneralInput.Controls.Add(Me._lblGeneral_3)
		Me.fraGeneralInput.Controls.Add(Me._lblGeneral_4)
		Me.fraGeneralInput.Controls.Add(Me._lblGeneral_12)
		Me.fraGeneralInput.Controls.Add(Me._lblGeneral_14)
		Me.fraGeneralInput.Controls.Add(Me._lblGeneral_5)
		Me.fraGeneralInput.Controls.Add(Me._lblGeneral_15)
		Me.fraGeneralInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraGeneralInput.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraGeneralInput.Location = New System.Drawing.Point(6, 37)
		Me.fraGeneralInput.Name = "fraGeneralInput"
		Me.fraGeneralInput.Padding = New System.Windows.Forms.Padding(0)
		Me.fraGeneralInput.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraGeneralInput.Size = New System.Drawing.Size(658, 245)
		Me.fraGeneralInput.TabIndex = 52
		Me.fraGeneralInput.TabStop = False
		Me.fraGeneralInput.Text = "General input. "
		'
		'fraDesignMethod
		'
		Me.fraDesignMethod.Controls.Add(Me.optDesign_ASD)
		Me.fraDesignMethod.Controls.Add(Me.optDesign_LRFD)
		Me.fraDesignMethod.Location = New System.Drawing.Point(310, 21)
		Me.fraDesignMethod.Name = "fraDesignMethod"
		Me.fraDesignMethod.Size = New System.Drawing.Size(179, 40)
		Me.fraDesignMethod.TabIndex = 52
		Me.fraDesignMethod.TabStop = False
		Me.fraDesignMethod.Text = "Design method"
		'
		'optDesign_ASD
		'
		Me.optDesign_ASD.AutoSize = True
		Me.optDesign_ASD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDesign_ASD.Location = New System.Drawing.Point(92, 17)
		Me.optDesign_ASD.Name = "optDesign_ASD"
		Me.optDesign_ASD.Size = New System.Drawing.Size(47, 17)
		Me.optDesign_ASD.TabIndex = 1
		Me.optDesign_ASD.Text = "ASD"
		Me.optDesign_ASD.UseVisualStyleBackColor = True
		'
		'optDesign_LRFD
		'
		Me.optDesign_LRFD.AutoSize = True
		Me.optDesign_LRFD.Checked = True
		Me.optDesign_LRFD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDesign_LRFD.Location = New System.Drawing.Point(13, 17)
		Me.optDesign_LRFD.Name = "optDesign_LRFD"
		Me.optDesign_LRFD.Size = New System.Drawing.Size(53, 17)
		Me.optDesign_LRFD.TabIndex = 0
		Me.optDesign_LRFD.TabStop = True
		Me.optDesign_LRFD.Text = "LRFD"
		Me.optDesign_LRFD.UseVisualStyleBackColor = True
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(10, 20)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(240, 13)
		Me.Label1.TabIndex = 53
		Me.Label1.Text = "Use a consistent set of units (kip, in or N, mm etc)"
		'
		'picAngle
		'
		Me.picAngle.BackColor = System.Drawing.SystemColors.Window
		Me.picAngle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picAngle.Cursor = System.Windows.Forms.Cursors.Default
		Me.picAngle.ForeColor = System.Drawing.SystemColors.WindowText
		Me.picAngle.Image = CType(resources.GetObject("picAngle.Image"), System.Drawing.Image)
		Me.picAngle.Location = New System.Drawing.Point(507, 73)
		Me.picAngle.Name = "picAngle"
		Me.picAngle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picAngle.Size = New System.Drawing.Size(131, 156)
		Me.picAngle.TabIndex = 30
		Me.picAngle.TabStop = False
		'
		'txtInput_0
		'
		Me.txtInput_0.AcceptsReturn = True
		Me.txtInput_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_0.Location = New System.Drawing.Point(227, 45)
		Me.txtInput_0.MaxLength = 0
		Me.txtInput_0.Name = "txtInput_0"
		Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_0.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_0.TabIndex = 1
		'
		'txtInput_1
		'
		Me.txtInput_1.AcceptsReturn = True
		Me.txtInput_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_1.Location = New System.Drawing.Point(227, 66)
		Me.txtInput_1.MaxLength = 0
		Me.txtInput_1.Name = "txtInput_1"
		Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_1.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_1.TabIndex = 2
		Me.txtInput_1.Text = " "
		'
		'txtInput_2
		'
		Me.txtInput_2.AcceptsReturn = True
		Me.txtInput_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_2.Location = New System.Drawing.Point(227, 87)
		Me.txtInput_2.MaxLength = 0
		Me.txtInput_2.Name = "txtInput_2"
		Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_2.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_2.TabIndex = 3
		Me.txtInput_2.Text = " "
		'
		'txtInput_3
		'
		Me.txtInput_3.AcceptsReturn = True
		Me.txtInput_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtInput_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_3.Location = New System.Drawing.Point(227, 108)
		Me.txtInput_3.MaxLength = 0
		Me.txtInput_3.Name = "txtInput_3"
		Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_3.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_3.TabIndex = 4
		Me.txtInput_3.Text = " "
		'
		'txtInput_4
		'
		Me.txtInput_4.AcceptsReturn = True
		Me.txtInput_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtInput_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_4.Location = New System.Drawing.Point(227, 129)
		Me.txtInput_4.MaxLength = 0
		Me.txtInput_4.Name = "txtInput_4"
		Me.txtInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_4.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_4.TabIndex = 5
		Me.txtInput_4.Text = " "
		'
		'txtInput_5
		'
		Me.txtInput_5.AcceptsReturn = True
		Me.txtInput_5.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtInput_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_5.Location = New System.Drawing.Point(227, 150)
		Me.txtInput_5.MaxLength = 0
		Me.txtInput_5.Name = "txtInput_5"
		Me.txtInput_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_5.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_5.TabIndex = 6
		Me.txtInput_5.Text = " "
		'
		'txtInput_6
		'
		Me.txtInput_6.AcceptsReturn = True
		Me.txtInput_6.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtInput_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_6.Location = New System.Drawing.Point(227, 171)
		Me.txtInput_6.MaxLength = 0
		Me.txtInput_6.Name = "txtInput_6"
		Me.txtInput_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_6.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_6.TabIndex = 7
		Me.txtInput_6.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_6, """Total load on connection/number of bolts""")
		'
		'picTee
		'
		Me.picTee.BackColor = System.Drawing.SystemColors.Window
		Me.picTee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picTee.Cursor = System.Windows.Forms.Cursors.Default
		Me.picTee.ForeColor = System.Drawing.SystemColors.WindowText
		Me.picTee.Image = CType(resources.GetObject("picTee.Image"), System.Drawing.Image)
		Me.picTee.Location = New System.Drawing.Point(310, 73)
		Me.picTee.Name = "picTee"
		Me.picTee.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picTee.Size = New System.Drawing.Size(179, 156)
		Me.picTee.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.picTee.TabIndex = 20
		Me.picTee.TabStop = False
		'
		'txtInput_7
		'
		Me.txtInput_7.AcceptsReturn = True
		Me.txtInput_7.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtInput_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_7.Location = New System.Drawing.Point(227, 192)
		Me.txtInput_7.MaxLength = 0
		Me.txtInput_7.Name = "txtInput_7"
		Me.txtInput_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_7.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_7.TabIndex = 8
		Me.txtInput_7.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_7, """B is the bolt capacity Tc = Tn*phi or Tn/omega""")
		'
		'txtInput_8
		'
		Me.txtInput_8.AcceptsReturn = True
		Me.txtInput_8.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtInput_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_8.Location = New System.Drawing.Point(227, 213)
		Me.txtInput_8.MaxLength = 0
		Me.txtInput_8.Name = "txtInput_8"
		Me.txtInput_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_8.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_8.TabIndex = 9
		Me.txtInput_8.Text = " "
		'
		'lblGeneral_0
		'
		Me.lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_0.Location = New System.Drawing.Point(9, 47)
		Me.lblGeneral_0.Name = "lblGeneral_0"
		Me.lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_0.Size = New System.Drawing.Size(214, 14)
		Me.lblGeneral_0.TabIndex = 21
		Me.lblGeneral_0.Text = "Flange Fu                                             "
		'
		'lblGeneral_1
		'
		Me.lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_1.Location = New System.Drawing.Point(9, 68)
		Me.lblGeneral_1.Name = "lblGeneral_1"
		Me.lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_1.Size = New System.Drawing.Size(217, 15)
		Me.lblGeneral_1.TabIndex = 22
		Me.lblGeneral_1.Text = "Flange outstand from face of web  b+a  "
		'
		'_lblGeneral_2
		'
		Me._lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_2.Location = New System.Drawing.Point(9, 110)
		Me._lblGeneral_2.Name = "_lblGeneral_2"
		Me._lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_2.Size = New System.Drawing.Size(213, 14)
		Me._lblGeneral_2.TabIndex = 23
		Me._lblGeneral_2.Text = "Web to CL bolt                              b"
		'
		'_lblGeneral_3
		'
		Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_3.Location = New System.Drawing.Point(9, 152)
		Me._lblGeneral_3.Name = "_lblGeneral_3"
		Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_3.Size = New System.Drawing.Size(218, 14)
		Me._lblGeneral_3.TabIndex = 24
		Me._lblGeneral_3.Text = "Diameter of bolt hole                     d '   "
		'
		'_lblGeneral_4
		'
		Me._lblGeneral_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_4.Location = New System.Drawing.Point(10, 173)
		Me._lblGeneral_4.Name = "_lblGeneral_4"
		Me._lblGeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_4.Size = New System.Drawing.Size(216, 15)
		Me._lblGeneral_4.TabIndex = 25
		Me._lblGeneral_4.Text = "Required bolt strength                  T"
		'
		'_lblGeneral_12
		'
		Me._lblGeneral_12.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_12.Location = New System.Drawing.Point(9, 89)
		Me._lblGeneral_12.Name = "_lblGeneral_12"
		Me._lblGeneral_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_12.Size = New System.Drawing.Size(218, 14)
		Me._lblGeneral_12.TabIndex = 26
		Me._lblGeneral_12.Text = "Flange thickness                           tf                                 "
		'
		'_lblGeneral_14
		'
		Me._lblGeneral_14.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_14.Location = New System.Drawing.Point(9, 215)
		Me._lblGeneral_14.Name = "_lblGeneral_14"
		Me._lblGeneral_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_14.Size = New System.Drawing.Size(216, 16)
		Me._lblGeneral_14.TabIndex = 27
		Me._lblGeneral_14.Text = "Tributary length of flange per bolt              p"
		'
		'_lblGeneral_5
		'
		Me._lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_5.Location = New System.Drawing.Point(9, 194)
		Me._lblGeneral_5.Name = "_lblGeneral_5"
		Me._lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_5.Size = New System.Drawing.Size(216, 15)
		Me._lblGeneral_5.TabIndex = 28
		Me._lblGeneral_5.Text = "Available tension per bolt                          B"
		'
		'_lblGeneral_15
		'
		Me._lblGeneral_15.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_15.Location = New System.Drawing.Point(9, 131)
		Me._lblGeneral_15.Name = "_lblGeneral_15"
		Me._lblGeneral_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_15.Size = New System.Drawing.Size(218, 14)
		Me._lblGeneral_15.TabIndex = 29
		Me._lblGeneral_15.Text = "Diameter of bolt                             d     "
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.lblResults_0)
		Me.Frame2.Controls.Add(Me.lblGeneral_6)
		Me.Frame2.Controls.Add(Me.lblResults_1)
		Me.Frame2.Controls.Add(Me._lblGeneral_7)
		Me.Frame2.Controls.Add(Me.lblResults_2)
		Me.Frame2.Controls.Add(Me.lblGeneral_8)
		Me.Frame2.Controls.Add(Me.lblResults_3)
		Me.Frame2.Controls.Add(Me._lblGeneral_9)
		Me.Frame2.Controls.Add(Me.lblResults_5)
		Me.Frame2.Controls.Add(Me._lblGeneral_10)
		Me.Frame2.Controls.Add(Me.lblResults_4)
		Me.Frame2.Controls.Add(Me._lblGeneral_11)
		Me.Frame2.Controls.Add(Me.lblResults_6)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(9, 290)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(334, 136)
		Me.Frame2.TabIndex = 56
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Results"
		'
		'lblResults_0
		'
		Me.lblResults_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblResults_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblResults_0.Location = New System.Drawing.Point(226, 18)
		Me.lblResults_0.Name = "lblResults_0"
		Me.lblResults_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults_0.Size = New System.Drawing.Size(74, 14)
		Me.lblResults_0.TabIndex = 43
		Me.lblResults_0.Text = " "
		'
		'lblGeneral_6
		'
		Me.lblGeneral_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_6.Location = New System.Drawing.Point(12, 19)
		Me.lblGeneral_6.Name = "lblGeneral_6"
		Me.lblGeneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_6.Size = New System.Drawing.Size(186, 14)
		Me.lblGeneral_6.TabIndex = 44
		Me.lblGeneral_6.Text = "Delta, ratio net  to gross area"
		'
		'lblResults_1
		'
		Me.lblResults_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblResults_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblResults_1.Location = New System.Drawing.Point(226, 37)
		Me.lblResults_1.Name = "lblResults_1"
		Me.lblResults_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults_1.Size = New System.Drawing.Size(74, 14)
		Me.lblResults_1.TabIndex = 45
		Me.lblResults_1.Text = " "
		'
		'_lblGeneral_7
		'
		Me._lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_7.Location = New System.Drawing.Point(12, 37)
		Me._lblGeneral_7.Name = "_lblGeneral_7"
		Me._lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_7.Size = New System.Drawing.Size(210, 14)
		Me._lblGeneral_7.TabIndex = 61
		Me._lblGeneral_7.Text = "Flange t to develop B in bolts, no prying  tc"
		'
		'lblResults_2
		'
		Me.lblResults_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblResults_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblResults_2.Location = New System.Drawing.Point(226, 56)
		Me.lblResults_2.Name = "lblResults_2"
		Me.lblResults_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults_2.Size = New System.Drawing.Size(90, 14)
		Me.lblResults_2.TabIndex = 60
		Me.lblResults_2.Text = " "
		'
		'lblGeneral_8
		'
		Me.lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_8.Location = New System.Drawing.Point(12, 56)
		Me.lblGeneral_8.Name = "lblGeneral_8"
		Me.lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_8.Size = New System.Drawing.Size(196, 14)
		Me.lblGeneral_8.TabIndex = 59
		Me.lblGeneral_8.Text = "Alpha                         calculated :: used"
		'
		'lblResults_3
		'
		Me.lblResults_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblResults_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblResults_3.Location = New System.Drawing.Point(226, 76)
		Me.lblResults_3.Name = "lblResults_3"
		Me.lblResults_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults_3.Size = New System.Drawing.Size(74, 14)
		Me.lblResults_3.TabIndex = 58
		Me.lblResults_3.Text = " "
		'
		'_lblGeneral_9
		'
		Me._lblGeneral_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_9.Location = New System.Drawing.Point(12, 95)
		Me._lblGeneral_9.Name = "_lblGeneral_9"
		Me._lblGeneral_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_9.Size = New System.Drawing.Size(195, 14)
		Me._lblGeneral_9.TabIndex = 57
		Me._lblGeneral_9.Text = "Load per bolt including prying     T + q  "
		'
		'lblResults_5
		'
		Me.lblResults_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblResults_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblResults_5.Location = New System.Drawing.Point(226, 114)
		Me.lblResults_5.Name = "lblResults_5"
		Me.lblResults_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults_5.Size = New System.Drawing.Size(61, 14)
		Me.lblResults_5.TabIndex = 56
		Me.lblResults_5.Text = " "
		'
		'_lblGeneral_10
		'
		Me._lblGeneral_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_10.Location = New System.Drawing.Point(12, 114)
		Me._lblGeneral_10.Name = "_lblGeneral_10"
		Me._lblGeneral_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_10.Size = New System.Drawing.Size(201, 14)
		Me._lblGeneral_10.TabIndex = 55
		Me._lblGeneral_10.Text = "Required flange thickness         tmin    "
		'
		'lblResults_4
		'
		Me.lblResults_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblResults_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblResults_4.Location = New System.Drawing.Point(226, 95)
		Me.lblResults_4.Name = "lblResults_4"
		Me.lblResults_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults_4.Size = New System.Drawing.Size(74, 14)
		Me.lblResults_4.TabIndex = 54
		Me.lblResults_4.Text = " "
		'
		'_lblGeneral_11
		'
		Me._lblGeneral_11.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_11.Location = New System.Drawing.Point(12, 76)
		Me._lblGeneral_11.Name = "_lblGeneral_11"
		Me._lblGeneral_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_11.Size = New System.Drawing.Size(198, 14)
		Me._lblGeneral_11.TabIndex = 53
		Me._lblGeneral_11.Text = "Prying force per bolt                    q"
		'
		'lblResults_6
		'
		Me.lblResults_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblResults_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults_6.ForeColor = System.Drawing.Color.White
		Me.lblResults_6.Location = New System.Drawing.Point(290, 114)
		Me.lblResults_6.Name = "lblResults_6"
		Me.lblResults_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults_6.Size = New System.Drawing.Size(14, 14)
		Me.lblResults_6.TabIndex = 52
		Me.lblResults_6.Text = " "
		Me.lblResults_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblError
		'
		Me.lblError.BackColor = System.Drawing.SystemColors.Control
		Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblError.ForeColor = System.Drawing.SystemColors.Control
		Me.lblError.Location = New System.Drawing.Point(351, 304)
		Me.lblError.Name = "lblError"
		Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblError.Size = New System.Drawing.Size(127, 56)
		Me.lblError.TabIndex = 54
		Me.lblError.Text = "hello"
		Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuPrintM, Me.mnuHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(674, 24)
		Me.MainMenu1.TabIndex = 55
		'
		'mnuFile
		'
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Size = New System.Drawing.Size(37, 20)
		Me.mnuFile.Text = "File"
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.Size = New System.Drawing.Size(180, 22)
		Me.mnuExit.Text = "Exit"
		'
		'mnuPrintM
		'
		Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem})
		Me.mnuPrintM.Name = "mnuPrintM"
		Me.mnuPrintM.Size = New System.Drawing.Size(83, 20)
		Me.mnuPrintM.Text = "Print output"
		'
		'PrintToolStripMenuItem
		'
		Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
		Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
		Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
		Me.PrintToolStripMenuItem.Text = "Print"
		'
		'PrintPreviewToolStripMenuItem
		'
		Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
		Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
		Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
		Me.PrintPreviewToolStripMenuItem.Text = "Print preview"
		'
		'mnuHelp
		'
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
		Me.mnuHelp.Text = "Help"
		Me.mnuHelp.Visible = False
		'
		'ToolTip1
		'
		Me.ToolTip1.AutoPopDelay = 10000
		Me.ToolTip1.InitialDelay = 500
		Me.ToolTip1.ReshowDelay = 100
		'
		'DlgPrint
		'
		Me.DlgPrint.UseEXDialog = True
		'
		'DlgPrintPreview
		'
		Me.DlgPrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.DlgPrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.DlgPrintPreview.ClientSize = New System.Drawing.Size(400, 300)
		Me.DlgPrintPreview.Enabled = True
		Me.DlgPrintPreview.Icon = CType(resources.GetObject("DlgPrintPreview.Icon"), System.Drawing.Icon)
		Me.DlgPrintPreview.Name = "PrintPreviewDialog1"
		Me.DlgPrintPreview.Visible = False
		'
		'cmdViewCalcDetails
		'
		Me.cmdViewCalcDetails.Location = New System.Drawing.Point(513, 398)
		Me.cmdViewCalcDetails.Name = "cmdViewCalcDetails"
		Me.cmdViewCalcDetails.Size = New System.Drawing.Size(133, 23)
		Me.cmdViewCalcDetails.TabIndex = 57
		Me.cmdViewCalcDetails.Text = "View Calculation details"
		Me.cmdViewCalcDetails.UseVisualStyleBackColor = True
		'
		'frmBoltPryingForces_360
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(674, 442)
		Me.Controls.Add(Me.cmdViewCalcDetails)
		Me.Controls.Add(Me.cmdDone)
		Me.Controls.Add(Me.fraGeneralInput)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.lblError)
		Me.Controls.Add(Me.MainMenu1)
		Me.Name = "frmBoltPryingForces_360"
		Me.ShowIcon = False
		Me.Text = "Bolt prying forces.  AISC 360 Design manual 13th Ed"
		Me.fraGeneralInput.ResumeLayout(False)
		Me.fraGeneralInput.PerformLayout()
		Me.fraDesignMethod.ResumeLayout(False)
		Me.fraDesignMethod.PerformLayout()
		CType(Me.picAngle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picTee, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame2.ResumeLayout(False)
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents cmdDone As System.Windows.Forms.Button
	Public WithEvents fraGeneralInput As System.Windows.Forms.GroupBox
	Friend WithEvents fraDesignMethod As GroupBox
	Friend WithEvents optDesign_ASD As RadioButton
	Friend WithEvents optDesign_LRFD As RadioButton
	Friend WithEvents Label1 As Label
	Public WithEvents picAngle As System.Windows.Forms.PictureBox
	Public WithEvents txtInput_0 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_1 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_2 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_3 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_4 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_5 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_6 As System.Windows.Forms.TextBox
	Public WithEvents picTee As System.Windows.Forms.PictureBox
	Public WithEvents txtInput_7 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_8 As System.Windows.Forms.TextBox
	Public WithEvents lblGeneral_0 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_1 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_2 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_3 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_4 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_12 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_14 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_5 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_15 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents lblResults_0 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_6 As System.Windows.Forms.Label
	Public WithEvents lblResults_1 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_7 As System.Windows.Forms.Label
	Public WithEvents lblResults_2 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_8 As System.Windows.Forms.Label
	Public WithEvents lblResults_3 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_9 As System.Windows.Forms.Label
	Public WithEvents lblResults_5 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_10 As System.Windows.Forms.Label
	Public WithEvents lblResults_4 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_11 As System.Windows.Forms.Label
	Public WithEvents lblResults_6 As System.Windows.Forms.Label
	Public WithEvents lblError As System.Windows.Forms.Label
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents DlgPrint As System.Windows.Forms.PrintDialog
	Friend WithEvents DlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents cmdViewCalcDetails As System.Windows.Forms.Button
#End Region
End Class
End Namespace
