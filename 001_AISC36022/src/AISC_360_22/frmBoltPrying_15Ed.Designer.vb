Namespace AISC_360_22
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBoltPrying_15Ed
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBoltPrying_15Ed))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.fraDesignMethod = New System.Windows.Forms.GroupBox()
        Me.lblOmega = New System.Windows.Forms.Label()
        Me.lblPhi = New System.Windows.Forms.Label()
        Me.optDesign_ASD = New System.Windows.Forms.RadioButton()
        Me.optDesign_LRFD = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInput_0 = New System.Windows.Forms.TextBox()
        Me.txtInput_1 = New System.Windows.Forms.TextBox()
        Me.txtInput_2 = New System.Windows.Forms.TextBox()
        Me.txtInput_3 = New System.Windows.Forms.TextBox()
        Me.txtInput_4 = New System.Windows.Forms.TextBox()
        Me.txtInput_5 = New System.Windows.Forms.TextBox()
        Me.txtInput_6 = New System.Windows.Forms.TextBox()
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
        Me.lblError = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtInput_9 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTnp9_17ab = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblPassFail17 = New System.Windows.Forms.Label()
        Me.lblPassFail19 = New System.Windows.Forms.Label()
        Me.lblPassFail26 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTmin9_26ab = New System.Windows.Forms.Label()
        Me.lblTmin9_19ab = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdViewCalcDetails = New System.Windows.Forms.Button()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnufileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMRU = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuprintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuHelp_2 = New System.Windows.Forms.ToolStripSeparator()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.DlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.DlgPrint = New System.Windows.Forms.PrintDialog()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDesignMethod.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(514, 60)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(542, 469)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'fraDesignMethod
        '
        Me.fraDesignMethod.Controls.Add(Me.lblOmega)
        Me.fraDesignMethod.Controls.Add(Me.lblPhi)
        Me.fraDesignMethod.Controls.Add(Me.optDesign_ASD)
        Me.fraDesignMethod.Controls.Add(Me.optDesign_LRFD)
        Me.fraDesignMethod.Location = New System.Drawing.Point(15, 86)
        Me.fraDesignMethod.Name = "fraDesignMethod"
        Me.fraDesignMethod.Size = New System.Drawing.Size(303, 40)
        Me.fraDesignMethod.TabIndex = 53
        Me.fraDesignMethod.TabStop = False
        Me.fraDesignMethod.Text = "Design method"
        '
        'lblOmega
        '
        Me.lblOmega.AutoSize = True
        Me.lblOmega.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblOmega.Location = New System.Drawing.Point(230, 14)
        Me.lblOmega.Name = "lblOmega"
        Me.lblOmega.Size = New System.Drawing.Size(55, 16)
        Me.lblOmega.TabIndex = 74
        Me.lblOmega.Text = "W = 1.67"
        '
        'lblPhi
        '
        Me.lblPhi.AutoSize = True
        Me.lblPhi.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblPhi.Location = New System.Drawing.Point(161, 14)
        Me.lblPhi.Name = "lblPhi"
        Me.lblPhi.Size = New System.Drawing.Size(49, 16)
        Me.lblPhi.TabIndex = 73
        Me.lblPhi.Text = "f = 0.90"
        '
        'optDesign_ASD
        '
        Me.optDesign_ASD.AutoSize = True
        Me.optDesign_ASD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDesign_ASD.Location = New System.Drawing.Point(90, 17)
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
        Me.optDesign_LRFD.Location = New System.Drawing.Point(11, 17)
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
        Me.Label1.Location = New System.Drawing.Point(12, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 13)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "Use a consistent set of units (kip, in or N, mm etc)"
        '
        'txtInput_0
        '
        Me.txtInput_0.AcceptsReturn = True
        Me.txtInput_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_0.Location = New System.Drawing.Point(223, 133)
        Me.txtInput_0.MaxLength = 0
        Me.txtInput_0.Name = "txtInput_0"
        Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_0.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_0.TabIndex = 54
        '
        'txtInput_1
        '
        Me.txtInput_1.AcceptsReturn = True
        Me.txtInput_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_1.Location = New System.Drawing.Point(223, 159)
        Me.txtInput_1.MaxLength = 0
        Me.txtInput_1.Name = "txtInput_1"
        Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_1.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_1.TabIndex = 55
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
        Me.txtInput_2.Location = New System.Drawing.Point(224, 185)
        Me.txtInput_2.MaxLength = 0
        Me.txtInput_2.Name = "txtInput_2"
        Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_2.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_2.TabIndex = 56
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
        Me.txtInput_3.Location = New System.Drawing.Point(223, 211)
        Me.txtInput_3.MaxLength = 0
        Me.txtInput_3.Name = "txtInput_3"
        Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_3.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_3.TabIndex = 57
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
        Me.txtInput_4.Location = New System.Drawing.Point(224, 237)
        Me.txtInput_4.MaxLength = 0
        Me.txtInput_4.Name = "txtInput_4"
        Me.txtInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_4.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_4.TabIndex = 58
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
        Me.txtInput_5.Location = New System.Drawing.Point(224, 265)
        Me.txtInput_5.MaxLength = 0
        Me.txtInput_5.Name = "txtInput_5"
        Me.txtInput_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_5.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_5.TabIndex = 59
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
        Me.txtInput_6.Location = New System.Drawing.Point(224, 293)
        Me.txtInput_6.MaxLength = 0
        Me.txtInput_6.Name = "txtInput_6"
        Me.txtInput_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_6.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_6.TabIndex = 60
        Me.txtInput_6.Text = " "
        '
        'txtInput_7
        '
        Me.txtInput_7.AcceptsReturn = True
        Me.txtInput_7.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInput_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_7.Location = New System.Drawing.Point(224, 319)
        Me.txtInput_7.MaxLength = 0
        Me.txtInput_7.Name = "txtInput_7"
        Me.txtInput_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_7.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_7.TabIndex = 61
        Me.txtInput_7.Text = " "
        '
        'txtInput_8
        '
        Me.txtInput_8.AcceptsReturn = True
        Me.txtInput_8.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInput_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_8.Location = New System.Drawing.Point(224, 345)
        Me.txtInput_8.MaxLength = 0
        Me.txtInput_8.Name = "txtInput_8"
        Me.txtInput_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_8.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_8.TabIndex = 62
        Me.txtInput_8.Text = " "
        '
        'lblGeneral_0
        '
        Me.lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_0.Location = New System.Drawing.Point(27, 135)
        Me.lblGeneral_0.Name = "lblGeneral_0"
        Me.lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_0.Size = New System.Drawing.Size(184, 14)
        Me.lblGeneral_0.TabIndex = 63
        Me.lblGeneral_0.Text = "Flange Fu                                             "
        '
        'lblGeneral_1
        '
        Me.lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_1.Location = New System.Drawing.Point(27, 295)
        Me.lblGeneral_1.Name = "lblGeneral_1"
        Me.lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_1.Size = New System.Drawing.Size(183, 15)
        Me.lblGeneral_1.TabIndex = 64
        Me.lblGeneral_1.Text = "Dist. bolt CL to edge of flange       a  "
        '
        '_lblGeneral_2
        '
        Me._lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_2.Location = New System.Drawing.Point(27, 187)
        Me._lblGeneral_2.Name = "_lblGeneral_2"
        Me._lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_2.Size = New System.Drawing.Size(184, 14)
        Me._lblGeneral_2.TabIndex = 65
        Me._lblGeneral_2.Text = "Web to CL bolt                              b"
        '
        '_lblGeneral_3
        '
        Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_3.Location = New System.Drawing.Point(27, 321)
        Me._lblGeneral_3.Name = "_lblGeneral_3"
        Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_3.Size = New System.Drawing.Size(184, 14)
        Me._lblGeneral_3.TabIndex = 66
        Me._lblGeneral_3.Text = "Diameter of bolt hole                     d '   "
        '
        '_lblGeneral_4
        '
        Me._lblGeneral_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_4.Location = New System.Drawing.Point(26, 161)
        Me._lblGeneral_4.Name = "_lblGeneral_4"
        Me._lblGeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_4.Size = New System.Drawing.Size(184, 15)
        Me._lblGeneral_4.TabIndex = 67
        Me._lblGeneral_4.Text = "Required bolt strength  Tr = Ta or Tu"
        '
        '_lblGeneral_12
        '
        Me._lblGeneral_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_12.Location = New System.Drawing.Point(27, 347)
        Me._lblGeneral_12.Name = "_lblGeneral_12"
        Me._lblGeneral_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_12.Size = New System.Drawing.Size(184, 14)
        Me._lblGeneral_12.TabIndex = 68
        Me._lblGeneral_12.Text = "Available tension per bolt             Bc                              "
        '
        '_lblGeneral_14
        '
        Me._lblGeneral_14.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_14.Location = New System.Drawing.Point(27, 239)
        Me._lblGeneral_14.Name = "_lblGeneral_14"
        Me._lblGeneral_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_14.Size = New System.Drawing.Size(184, 16)
        Me._lblGeneral_14.TabIndex = 69
        Me._lblGeneral_14.Text = "Tributary length of flange per bolt   p"
        '
        '_lblGeneral_5
        '
        Me._lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_5.Location = New System.Drawing.Point(27, 267)
        Me._lblGeneral_5.Name = "_lblGeneral_5"
        Me._lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_5.Size = New System.Drawing.Size(184, 15)
        Me._lblGeneral_5.TabIndex = 70
        Me._lblGeneral_5.Text = "Bolt spacing                         s  (<= p )             "
        '
        '_lblGeneral_15
        '
        Me._lblGeneral_15.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_15.Location = New System.Drawing.Point(27, 213)
        Me._lblGeneral_15.Name = "_lblGeneral_15"
        Me._lblGeneral_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_15.Size = New System.Drawing.Size(184, 14)
        Me._lblGeneral_15.TabIndex = 71
        Me._lblGeneral_15.Text = "Diameter of bolt                             db     "
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.Color.Red
        Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.Color.Black
        Me.lblError.Location = New System.Drawing.Point(366, 332)
        Me.lblError.Name = "lblError"
        Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblError.Size = New System.Drawing.Size(127, 29)
        Me.lblError.TabIndex = 73
        Me.lblError.Text = "hello"
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblError.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(289, 13)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "Check design for bolt prying forces to AISC manual 15th Ed."
        '
        'txtInput_9
        '
        Me.txtInput_9.AcceptsReturn = True
        Me.txtInput_9.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInput_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_9.Location = New System.Drawing.Point(224, 371)
        Me.txtInput_9.MaxLength = 0
        Me.txtInput_9.Name = "txtInput_9"
        Me.txtInput_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_9.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_9.TabIndex = 77
        Me.txtInput_9.Text = " "
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(27, 373)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(184, 15)
        Me.Label5.TabIndex = 78
        Me.Label5.Text = "Flange thickness                           t"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(313, 13)
        Me.Label6.TabIndex = 79
        Me.Label6.Text = "Required flange t to eliminate prying action  Eq (9-17 a, b)   tnp = "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTnp9_17ab
        '
        Me.lblTnp9_17ab.BackColor = System.Drawing.Color.White
        Me.lblTnp9_17ab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTnp9_17ab.Location = New System.Drawing.Point(338, 25)
        Me.lblTnp9_17ab.Name = "lblTnp9_17ab"
        Me.lblTnp9_17ab.Size = New System.Drawing.Size(100, 15)
        Me.lblTnp9_17ab.TabIndex = 80
        Me.lblTnp9_17ab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.lblPassFail17)
        Me.GroupBox1.Controls.Add(Me.lblPassFail19)
        Me.GroupBox1.Controls.Add(Me.lblPassFail26)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblTmin9_26ab)
        Me.GroupBox1.Controls.Add(Me.lblTmin9_19ab)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lblTnp9_17ab)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 416)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(482, 113)
        Me.GroupBox1.TabIndex = 82
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Results"
        '
        'lblPassFail17
        '
        Me.lblPassFail17.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail17.ForeColor = System.Drawing.Color.White
        Me.lblPassFail17.Location = New System.Drawing.Point(444, 26)
        Me.lblPassFail17.Name = "lblPassFail17"
        Me.lblPassFail17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail17.Size = New System.Drawing.Size(14, 14)
        Me.lblPassFail17.TabIndex = 85
        Me.lblPassFail17.Text = " "
        Me.lblPassFail17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPassFail19
        '
        Me.lblPassFail19.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail19.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail19.ForeColor = System.Drawing.Color.White
        Me.lblPassFail19.Location = New System.Drawing.Point(444, 49)
        Me.lblPassFail19.Name = "lblPassFail19"
        Me.lblPassFail19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail19.Size = New System.Drawing.Size(14, 14)
        Me.lblPassFail19.TabIndex = 85
        Me.lblPassFail19.Text = " "
        Me.lblPassFail19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPassFail26
        '
        Me.lblPassFail26.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail26.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail26.ForeColor = System.Drawing.Color.White
        Me.lblPassFail26.Location = New System.Drawing.Point(444, 77)
        Me.lblPassFail26.Name = "lblPassFail26"
        Me.lblPassFail26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail26.Size = New System.Drawing.Size(14, 14)
        Me.lblPassFail26.TabIndex = 85
        Me.lblPassFail26.Text = " "
        Me.lblPassFail26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(309, 13)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "Required flange t to develop Bc, no prying   Eq (9-26 a, b)    tc ="
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTmin9_26ab
        '
        Me.lblTmin9_26ab.BackColor = System.Drawing.Color.White
        Me.lblTmin9_26ab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTmin9_26ab.Location = New System.Drawing.Point(338, 77)
        Me.lblTmin9_26ab.Name = "lblTmin9_26ab"
        Me.lblTmin9_26ab.Size = New System.Drawing.Size(100, 15)
        Me.lblTmin9_26ab.TabIndex = 83
        Me.lblTmin9_26ab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTmin9_19ab
        '
        Me.lblTmin9_19ab.BackColor = System.Drawing.Color.White
        Me.lblTmin9_19ab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTmin9_19ab.Location = New System.Drawing.Point(338, 50)
        Me.lblTmin9_19ab.Name = "lblTmin9_19ab"
        Me.lblTmin9_19ab.Size = New System.Drawing.Size(100, 15)
        Me.lblTmin9_19ab.TabIndex = 82
        Me.lblTmin9_19ab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(313, 13)
        Me.Label2.TabIndex = 81
        Me.Label2.Text = "Required flange t with prying action          Eq (9-19 a, b)     tmin = "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdViewCalcDetails
        '
        Me.cmdViewCalcDetails.Location = New System.Drawing.Point(360, 387)
        Me.cmdViewCalcDetails.Name = "cmdViewCalcDetails"
        Me.cmdViewCalcDetails.Size = New System.Drawing.Size(133, 23)
        Me.cmdViewCalcDetails.TabIndex = 83
        Me.cmdViewCalcDetails.Text = "View Calculation details"
        Me.cmdViewCalcDetails.UseVisualStyleBackColor = True
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuprintM, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1078, 24)
        Me.MainMenu1.TabIndex = 84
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
        'mnuprintM
        '
        Me.mnuprintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
        Me.mnuprintM.Name = "mnuprintM"
        Me.mnuprintM.Size = New System.Drawing.Size(83, 20)
        Me.mnuprintM.Text = "Print output"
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
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me._mnuHelp_2})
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
        'DlgPrint
        '
        Me.DlgPrint.UseEXDialog = True
        '
        'frmBoltPrying_15Ed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1078, 561)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.cmdViewCalcDetails)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtInput_9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtInput_0)
        Me.Controls.Add(Me.txtInput_1)
        Me.Controls.Add(Me.txtInput_2)
        Me.Controls.Add(Me.txtInput_3)
        Me.Controls.Add(Me.txtInput_4)
        Me.Controls.Add(Me.txtInput_5)
        Me.Controls.Add(Me.txtInput_6)
        Me.Controls.Add(Me.txtInput_7)
        Me.Controls.Add(Me.txtInput_8)
        Me.Controls.Add(Me.lblGeneral_0)
        Me.Controls.Add(Me.lblGeneral_1)
        Me.Controls.Add(Me._lblGeneral_2)
        Me.Controls.Add(Me._lblGeneral_3)
        Me.Controls.Add(Me._lblGeneral_4)
        Me.Controls.Add(Me._lblGeneral_12)
        Me.Controls.Add(Me._lblGeneral_14)
        Me.Controls.Add(Me._lblGeneral_5)
        Me.Controls.Add(Me._lblGeneral_15)
        Me.Controls.Add(Me.fraDesignMethod)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBoltPrying_15Ed"
        Me.Text = "Bolt Prying  - AISC manual 15th Ed"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDesignMethod.ResumeLayout(False)
        Me.fraDesignMethod.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents fraDesignMethod As System.Windows.Forms.GroupBox
    Friend WithEvents optDesign_ASD As System.Windows.Forms.RadioButton
    Friend WithEvents optDesign_LRFD As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtInput_0 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_1 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_2 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_3 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_4 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_5 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_6 As System.Windows.Forms.TextBox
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
    Friend WithEvents lblPhi As System.Windows.Forms.Label
    Friend WithEvents lblOmega As System.Windows.Forms.Label
    Public WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtInput_9 As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTnp9_17ab As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTmin9_19ab As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTmin9_26ab As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdViewCalcDetails As System.Windows.Forms.Button
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnufileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMRU As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents lblPassFail17 As System.Windows.Forms.Label
    Public WithEvents lblPassFail19 As System.Windows.Forms.Label
    Public WithEvents lblPassFail26 As System.Windows.Forms.Label
    Public WithEvents mnuprintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents DlgPrint As System.Windows.Forms.PrintDialog
End Class
End Namespace
