<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_section

    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the  Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the  Windows Form Designer
    'It can be modified using the  Windows Form Designer.
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_section))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecentSections = New System.Windows.Forms.ToolStripMenuItem()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txt_sect0 = New System.Windows.Forms.TextBox()
        Me.txt_sect1 = New System.Windows.Forms.TextBox()
        Me.txt_sect2 = New System.Windows.Forms.TextBox()
        Me.txt_sect3 = New System.Windows.Forms.TextBox()
        Me.txt_sect4 = New System.Windows.Forms.TextBox()
        Me.txt_sect5 = New System.Windows.Forms.TextBox()
        Me.txt_sect6 = New System.Windows.Forms.TextBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Pic_sec_15 = New System.Windows.Forms.PictureBox()
        Me.Pic_sec_1 = New System.Windows.Forms.PictureBox()
        Me.Pic_sec_13b = New System.Windows.Forms.PictureBox()
        Me.Pic_sec_13a = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboPreviousSections = New System.Windows.Forms.ComboBox()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Image3 = New System.Windows.Forms.PictureBox()
        Me.Image4 = New System.Windows.Forms.PictureBox()
        Me.lbl_warning = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbl_H_web = New System.Windows.Forms.Label()
        Me.lbl_T_web = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_T_in = New System.Windows.Forms.Label()
        Me.lbl_W_in = New System.Windows.Forms.Label()
        Me.lbl_T_out = New System.Windows.Forms.Label()
        Me.lbl_W_out = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2_1 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.Pic_draw = New System.Windows.Forms.PictureBox()
        Me.cmd_to_analysis = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbl_k_out = New System.Windows.Forms.Label()
        Me.lbl_k_in = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_sect_area = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbl_sect_I = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbl_sect_z_out = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lbl_sect_z_in = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_Rc = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lbl_ring_rad = New System.Windows.Forms.Label()
        Me.Label2_0 = New System.Windows.Forms.Label()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.MainMenu1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.Pic_sec_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_sec_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_sec_13b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_sec_13a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.Pic_draw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(694, 24)
        Me.MainMenu1.TabIndex = 31
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.ToolStripMenuItem1, Me.mnuExit, Me.ToolStripMenuItem2, Me.mnuRecentSections})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuOpen
        '
        Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(172, 22)
        Me.mnuOpen.Text = "Open section file"
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(172, 22)
        Me.mnuSave.Text = "Save section to file"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(169, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(172, 22)
        Me.mnuExit.Text = "Exit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(169, 6)
        '
        'mnuRecentSections
        '
        Me.mnuRecentSections.Name = "mnuRecentSections"
        Me.mnuRecentSections.Size = New System.Drawing.Size(172, 22)
        Me.mnuRecentSections.Text = "Recent sections..."
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txt_sect0)
        Me.Frame1.Controls.Add(Me.txt_sect1)
        Me.Frame1.Controls.Add(Me.txt_sect2)
        Me.Frame1.Controls.Add(Me.txt_sect3)
        Me.Frame1.Controls.Add(Me.txt_sect4)
        Me.Frame1.Controls.Add(Me.txt_sect5)
        Me.Frame1.Controls.Add(Me.txt_sect6)
        Me.Frame1.Controls.Add(Me.Frame3)
        Me.Frame1.Controls.Add(Me.cboPreviousSections)
        Me.Frame1.Controls.Add(Me.Image1)
        Me.Frame1.Controls.Add(Me.Image2)
        Me.Frame1.Controls.Add(Me.Image3)
        Me.Frame1.Controls.Add(Me.Image4)
        Me.Frame1.Controls.Add(Me.lbl_warning)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.lbl_H_web)
        Me.Frame1.Controls.Add(Me.lbl_T_web)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.lbl_T_in)
        Me.Frame1.Controls.Add(Me.lbl_W_in)
        Me.Frame1.Controls.Add(Me.lbl_T_out)
        Me.Frame1.Controls.Add(Me.lbl_W_out)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.Label2_1)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 31)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(667, 256)
        Me.Frame1.TabIndex = 30
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Ring input data  (2D analysis)"
        '
        'txt_sect0
        '
        Me.txt_sect0.AcceptsReturn = True
        Me.txt_sect0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_sect0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_sect0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sect0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_sect0.Location = New System.Drawing.Point(257, 51)
        Me.txt_sect0.MaxLength = 0
        Me.txt_sect0.Name = "txt_sect0"
        Me.txt_sect0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_sect0.Size = New System.Drawing.Size(57, 20)
        Me.txt_sect0.TabIndex = 0
        Me.txt_sect0.Text = " "
        '
        'txt_sect1
        '
        Me.txt_sect1.AcceptsReturn = True
        Me.txt_sect1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_sect1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_sect1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sect1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_sect1.Location = New System.Drawing.Point(257, 75)
        Me.txt_sect1.MaxLength = 0
        Me.txt_sect1.Name = "txt_sect1"
        Me.txt_sect1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_sect1.Size = New System.Drawing.Size(57, 20)
        Me.txt_sect1.TabIndex = 1
        Me.txt_sect1.Text = " "
        '
        'txt_sect2
        '
        Me.txt_sect2.AcceptsReturn = True
        Me.txt_sect2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_sect2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_sect2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sect2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_sect2.Location = New System.Drawing.Point(257, 100)
        Me.txt_sect2.MaxLength = 0
        Me.txt_sect2.Name = "txt_sect2"
        Me.txt_sect2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_sect2.Size = New System.Drawing.Size(57, 20)
        Me.txt_sect2.TabIndex = 2
        Me.txt_sect2.Text = " "
        '
        'txt_sect3
        '
        Me.txt_sect3.AcceptsReturn = True
        Me.txt_sect3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_sect3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_sect3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sect3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_sect3.Location = New System.Drawing.Point(258, 123)
        Me.txt_sect3.MaxLength = 0
        Me.txt_sect3.Name = "txt_sect3"
        Me.txt_sect3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_sect3.Size = New System.Drawing.Size(57, 20)
        Me.txt_sect3.TabIndex = 3
        Me.txt_sect3.Text = " "
        '
        'txt_sect4
        '
        Me.txt_sect4.AcceptsReturn = True
        Me.txt_sect4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_sect4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_sect4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sect4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_sect4.Location = New System.Drawing.Point(257, 147)
        Me.txt_sect4.MaxLength = 0
        Me.txt_sect4.Name = "txt_sect4"
        Me.txt_sect4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_sect4.Size = New System.Drawing.Size(57, 20)
        Me.txt_sect4.TabIndex = 4
        Me.txt_sect4.Text = " "
        '
        'txt_sect5
        '
        Me.txt_sect5.AcceptsReturn = True
        Me.txt_sect5.BackColor = System.Drawing.SystemColors.Window
        Me.txt_sect5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_sect5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sect5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_sect5.Location = New System.Drawing.Point(258, 172)
        Me.txt_sect5.MaxLength = 0
        Me.txt_sect5.Name = "txt_sect5"
        Me.txt_sect5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_sect5.Size = New System.Drawing.Size(57, 20)
        Me.txt_sect5.TabIndex = 5
        Me.txt_sect5.Text = " "
        '
        'txt_sect6
        '
        Me.txt_sect6.AcceptsReturn = True
        Me.txt_sect6.BackColor = System.Drawing.SystemColors.Window
        Me.txt_sect6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_sect6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sect6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_sect6.Location = New System.Drawing.Point(537, 81)
        Me.txt_sect6.MaxLength = 0
        Me.txt_sect6.Name = "txt_sect6"
        Me.txt_sect6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_sect6.Size = New System.Drawing.Size(68, 20)
        Me.txt_sect6.TabIndex = 6
        Me.txt_sect6.Text = " "
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Pic_sec_15)
        Me.Frame3.Controls.Add(Me.Pic_sec_1)
        Me.Frame3.Controls.Add(Me.Pic_sec_13b)
        Me.Frame3.Controls.Add(Me.Pic_sec_13a)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(10, 26)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(128, 169)
        Me.Frame3.TabIndex = 32
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Select section "
        '
        'Pic_sec_15
        '
        Me.Pic_sec_15.BackColor = System.Drawing.Color.White
        Me.Pic_sec_15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic_sec_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_sec_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic_sec_15.Image = CType(resources.GetObject("Pic_sec_15.Image"), System.Drawing.Image)
        Me.Pic_sec_15.Location = New System.Drawing.Point(9, 61)
        Me.Pic_sec_15.Name = "Pic_sec_15"
        Me.Pic_sec_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic_sec_15.Size = New System.Drawing.Size(49, 49)
        Me.Pic_sec_15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_sec_15.TabIndex = 38
        Me.Pic_sec_15.TabStop = False
        '
        'Pic_sec_1
        '
        Me.Pic_sec_1.BackColor = System.Drawing.Color.White
        Me.Pic_sec_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic_sec_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_sec_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic_sec_1.Image = CType(resources.GetObject("Pic_sec_1.Image"), System.Drawing.Image)
        Me.Pic_sec_1.Location = New System.Drawing.Point(68, 113)
        Me.Pic_sec_1.Name = "Pic_sec_1"
        Me.Pic_sec_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic_sec_1.Size = New System.Drawing.Size(49, 49)
        Me.Pic_sec_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_sec_1.TabIndex = 36
        Me.Pic_sec_1.TabStop = False
        '
        'Pic_sec_13b
        '
        Me.Pic_sec_13b.BackColor = System.Drawing.Color.White
        Me.Pic_sec_13b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic_sec_13b.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_sec_13b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic_sec_13b.Image = CType(resources.GetObject("Pic_sec_13b.Image"), System.Drawing.Image)
        Me.Pic_sec_13b.Location = New System.Drawing.Point(9, 112)
        Me.Pic_sec_13b.Name = "Pic_sec_13b"
        Me.Pic_sec_13b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic_sec_13b.Size = New System.Drawing.Size(49, 50)
        Me.Pic_sec_13b.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_sec_13b.TabIndex = 35
        Me.Pic_sec_13b.TabStop = False
        '
        'Pic_sec_13a
        '
        Me.Pic_sec_13a.BackColor = System.Drawing.Color.White
        Me.Pic_sec_13a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic_sec_13a.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_sec_13a.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic_sec_13a.Image = CType(resources.GetObject("Pic_sec_13a.Image"), System.Drawing.Image)
        Me.Pic_sec_13a.Location = New System.Drawing.Point(68, 60)
        Me.Pic_sec_13a.Name = "Pic_sec_13a"
        Me.Pic_sec_13a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic_sec_13a.Size = New System.Drawing.Size(49, 50)
        Me.Pic_sec_13a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_sec_13a.TabIndex = 34
        Me.Pic_sec_13a.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 43)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Click on shape icon.   The top surface is the outer surface."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cboPreviousSections
        '
        Me.cboPreviousSections.BackColor = System.Drawing.SystemColors.Window
        Me.cboPreviousSections.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPreviousSections.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPreviousSections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPreviousSections.Location = New System.Drawing.Point(10, 229)
        Me.cboPreviousSections.Name = "cboPreviousSections"
        Me.cboPreviousSections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPreviousSections.Size = New System.Drawing.Size(281, 21)
        Me.cboPreviousSections.TabIndex = 31
        '
        'Image1
        '
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(333, 54)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(199, 171)
        Me.Image1.TabIndex = 33
        Me.Image1.TabStop = False
        '
        'Image2
        '
        Me.Image2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(333, 54)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(199, 171)
        Me.Image2.TabIndex = 34
        Me.Image2.TabStop = False
        '
        'Image3
        '
        Me.Image3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(333, 54)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(199, 171)
        Me.Image3.TabIndex = 35
        Me.Image3.TabStop = False
        '
        'Image4
        '
        Me.Image4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Image4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image4.Image = CType(resources.GetObject("Image4.Image"), System.Drawing.Image)
        Me.Image4.Location = New System.Drawing.Point(333, 54)
        Me.Image4.Name = "Image4"
        Me.Image4.Size = New System.Drawing.Size(199, 171)
        Me.Image4.TabIndex = 36
        Me.Image4.TabStop = False
        '
        'lbl_warning
        '
        Me.lbl_warning.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_warning.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_warning.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_warning.ForeColor = System.Drawing.Color.White
        Me.lbl_warning.Location = New System.Drawing.Point(330, 26)
        Me.lbl_warning.Name = "lbl_warning"
        Me.lbl_warning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_warning.Size = New System.Drawing.Size(202, 25)
        Me.lbl_warning.TabIndex = 48
        Me.lbl_warning.Text = " "
        Me.lbl_warning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(535, 51)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(81, 33)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "radius to outer flange (mm)"
        '
        'lbl_H_web
        '
        Me.lbl_H_web.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_H_web.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_H_web.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_H_web.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_H_web.Location = New System.Drawing.Point(146, 103)
        Me.lbl_H_web.Name = "lbl_H_web"
        Me.lbl_H_web.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_H_web.Size = New System.Drawing.Size(105, 21)
        Me.lbl_H_web.TabIndex = 46
        Me.lbl_H_web.Text = "Web height"
        '
        'lbl_T_web
        '
        Me.lbl_T_web.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_T_web.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_T_web.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_T_web.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_T_web.Location = New System.Drawing.Point(146, 126)
        Me.lbl_T_web.Name = "lbl_T_web"
        Me.lbl_T_web.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_T_web.Size = New System.Drawing.Size(105, 24)
        Me.lbl_T_web.TabIndex = 45
        Me.lbl_T_web.Text = "Web thickness"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(146, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(169, 25)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Section dimensions (mm)"
        '
        'lbl_T_in
        '
        Me.lbl_T_in.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_T_in.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_T_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_T_in.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_T_in.Location = New System.Drawing.Point(146, 150)
        Me.lbl_T_in.Name = "lbl_T_in"
        Me.lbl_T_in.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_T_in.Size = New System.Drawing.Size(105, 23)
        Me.lbl_T_in.TabIndex = 43
        Me.lbl_T_in.Text = "Inner flange thick."
        '
        'lbl_W_in
        '
        Me.lbl_W_in.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_W_in.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_W_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_W_in.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_W_in.Location = New System.Drawing.Point(146, 175)
        Me.lbl_W_in.Name = "lbl_W_in"
        Me.lbl_W_in.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_W_in.Size = New System.Drawing.Size(105, 17)
        Me.lbl_W_in.TabIndex = 42
        Me.lbl_W_in.Text = "Inner flange width"
        '
        'lbl_T_out
        '
        Me.lbl_T_out.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_T_out.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_T_out.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_T_out.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_T_out.Location = New System.Drawing.Point(146, 78)
        Me.lbl_T_out.Name = "lbl_T_out"
        Me.lbl_T_out.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_T_out.Size = New System.Drawing.Size(105, 23)
        Me.lbl_T_out.TabIndex = 41
        Me.lbl_T_out.Text = "Outer flange thick."
        '
        'lbl_W_out
        '
        Me.lbl_W_out.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_W_out.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_W_out.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_W_out.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_W_out.Location = New System.Drawing.Point(146, 54)
        Me.lbl_W_out.Name = "lbl_W_out"
        Me.lbl_W_out.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_W_out.Size = New System.Drawing.Size(105, 24)
        Me.lbl_W_out.TabIndex = 40
        Me.lbl_W_out.Text = "Outer flange width "
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(534, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(114, 136)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'Label2_1
        '
        Me.Label2_1.BackColor = System.Drawing.SystemColors.Control
        Me.Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_1.Location = New System.Drawing.Point(10, 214)
        Me.Label2_1.Name = "Label2_1"
        Me.Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2_1.Size = New System.Drawing.Size(128, 12)
        Me.Label2_1.TabIndex = 38
        Me.Label2_1.Text = "Previous sections :"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdReturn)
        Me.Frame2.Controls.Add(Me.Pic_draw)
        Me.Frame2.Controls.Add(Me.cmd_to_analysis)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.lbl_k_out)
        Me.Frame2.Controls.Add(Me.lbl_k_in)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.lbl_sect_area)
        Me.Frame2.Controls.Add(Me.Label15)
        Me.Frame2.Controls.Add(Me.lbl_sect_I)
        Me.Frame2.Controls.Add(Me.Label17)
        Me.Frame2.Controls.Add(Me.lbl_sect_z_out)
        Me.Frame2.Controls.Add(Me.Label19)
        Me.Frame2.Controls.Add(Me.lbl_sect_z_in)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.lbl_Rc)
        Me.Frame2.Controls.Add(Me.Label26)
        Me.Frame2.Controls.Add(Me.lbl_ring_rad)
        Me.Frame2.Controls.Add(Me.Label2_0)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(11, 293)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(668, 193)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Section properties "
        '
        'cmdReturn
        '
        Me.cmdReturn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReturn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReturn.Location = New System.Drawing.Point(217, 154)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReturn.Size = New System.Drawing.Size(69, 24)
        Me.cmdReturn.TabIndex = 29
        Me.cmdReturn.Text = "<< Back "
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'Pic_draw
        '
        Me.Pic_draw.BackColor = System.Drawing.Color.White
        Me.Pic_draw.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic_draw.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_draw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic_draw.Location = New System.Drawing.Point(319, 32)
        Me.Pic_draw.Name = "Pic_draw"
        Me.Pic_draw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic_draw.Size = New System.Drawing.Size(147, 147)
        Me.Pic_draw.TabIndex = 9
        Me.Pic_draw.TabStop = False
        '
        'cmd_to_analysis
        '
        Me.cmd_to_analysis.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_to_analysis.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_to_analysis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_to_analysis.Location = New System.Drawing.Point(477, 153)
        Me.cmd_to_analysis.Name = "cmd_to_analysis"
        Me.cmd_to_analysis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_to_analysis.Size = New System.Drawing.Size(149, 26)
        Me.cmd_to_analysis.TabIndex = 7
        Me.cmd_to_analysis.Text = "Proceed to analysis  >>"
        Me.cmd_to_analysis.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(319, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(147, 17)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Section"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(12, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(113, 17)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Curved beam factors"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(12, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(42, 17)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "k in   ="
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(12, 143)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(42, 17)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "k out ="
        '
        'lbl_k_out
        '
        Me.lbl_k_out.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_k_out.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_k_out.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_k_out.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_k_out.Location = New System.Drawing.Point(52, 143)
        Me.lbl_k_out.Name = "lbl_k_out"
        Me.lbl_k_out.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_k_out.Size = New System.Drawing.Size(57, 17)
        Me.lbl_k_out.TabIndex = 24
        Me.lbl_k_out.Text = " "
        '
        'lbl_k_in
        '
        Me.lbl_k_in.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_k_in.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_k_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_k_in.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_k_in.Location = New System.Drawing.Point(52, 159)
        Me.lbl_k_in.Name = "lbl_k_in"
        Me.lbl_k_in.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_k_in.Size = New System.Drawing.Size(57, 17)
        Me.lbl_k_in.TabIndex = 23
        Me.lbl_k_in.Text = " "
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(12, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(113, 17)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Area                 (mm2) ="
        '
        'lbl_sect_area
        '
        Me.lbl_sect_area.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sect_area.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sect_area.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sect_area.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sect_area.Location = New System.Drawing.Point(132, 23)
        Me.lbl_sect_area.Name = "lbl_sect_area"
        Me.lbl_sect_area.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sect_area.Size = New System.Drawing.Size(82, 17)
        Me.lbl_sect_area.TabIndex = 21
        Me.lbl_sect_area.Text = " "
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(12, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(113, 17)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "I  cent.  x10^6 (mm4) ="
        '
        'lbl_sect_I
        '
        Me.lbl_sect_I.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sect_I.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sect_I.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sect_I.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sect_I.Location = New System.Drawing.Point(132, 39)
        Me.lbl_sect_I.Name = "lbl_sect_I"
        Me.lbl_sect_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sect_I.Size = New System.Drawing.Size(82, 17)
        Me.lbl_sect_I.TabIndex = 19
        Me.lbl_sect_I.Text = " "
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(12, 55)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(113, 17)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "z outer   x10^3 (mm3) ="
        '
        'lbl_sect_z_out
        '
        Me.lbl_sect_z_out.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sect_z_out.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sect_z_out.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sect_z_out.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sect_z_out.Location = New System.Drawing.Point(132, 55)
        Me.lbl_sect_z_out.Name = "lbl_sect_z_out"
        Me.lbl_sect_z_out.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sect_z_out.Size = New System.Drawing.Size(82, 17)
        Me.lbl_sect_z_out.TabIndex = 17
        Me.lbl_sect_z_out.Text = " "
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(12, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(113, 17)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "z inner   x10^3 (mm3) ="
        '
        'lbl_sect_z_in
        '
        Me.lbl_sect_z_in.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sect_z_in.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sect_z_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sect_z_in.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sect_z_in.Location = New System.Drawing.Point(132, 71)
        Me.lbl_sect_z_in.Name = "lbl_sect_z_in"
        Me.lbl_sect_z_in.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sect_z_in.Size = New System.Drawing.Size(82, 17)
        Me.lbl_sect_z_in.TabIndex = 15
        Me.lbl_sect_z_in.Text = " "
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(12, 127)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(42, 17)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "R/c  ="
        '
        'lbl_Rc
        '
        Me.lbl_Rc.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Rc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Rc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Rc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Rc.Location = New System.Drawing.Point(52, 127)
        Me.lbl_Rc.Name = "lbl_Rc"
        Me.lbl_Rc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Rc.Size = New System.Drawing.Size(66, 17)
        Me.lbl_Rc.TabIndex = 13
        Me.lbl_Rc.Text = " "
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(12, 87)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(113, 17)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "radius to centroid (R) ="
        '
        'lbl_ring_rad
        '
        Me.lbl_ring_rad.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ring_rad.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ring_rad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ring_rad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_ring_rad.Location = New System.Drawing.Point(132, 87)
        Me.lbl_ring_rad.Name = "lbl_ring_rad"
        Me.lbl_ring_rad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ring_rad.Size = New System.Drawing.Size(82, 17)
        Me.lbl_ring_rad.TabIndex = 11
        Me.lbl_ring_rad.Text = " "
        '
        'Label2_0
        '
        Me.Label2_0.BackColor = System.Drawing.SystemColors.Control
        Me.Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2_0.Location = New System.Drawing.Point(496, 28)
        Me.Label2_0.Name = "Label2_0"
        Me.Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2_0.Size = New System.Drawing.Size(127, 112)
        Me.Label2_0.TabIndex = 10
        Me.Label2_0.Text = "Use this screen to enter the geometry of the ring section. Once this is done, cli" &
    "ck on the ""Proceed..."" button to get to the next screen which sets the supports " &
    "and performs the analysis"
        '
        'frm_section
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(694, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(6, 49)
        Me.Name = "frm_section"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ring geometry"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        CType(Me.Pic_sec_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_sec_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_sec_13b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_sec_13a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        CType(Me.Pic_draw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents txt_sect0 As System.Windows.Forms.TextBox
    Public WithEvents txt_sect1 As System.Windows.Forms.TextBox
    Public WithEvents txt_sect2 As System.Windows.Forms.TextBox
    Public WithEvents txt_sect3 As System.Windows.Forms.TextBox
    Public WithEvents txt_sect4 As System.Windows.Forms.TextBox
    Public WithEvents txt_sect5 As System.Windows.Forms.TextBox
    Public WithEvents txt_sect6 As System.Windows.Forms.TextBox
    Public WithEvents Pic_sec_1 As System.Windows.Forms.PictureBox
    Public WithEvents Pic_sec_13b As System.Windows.Forms.PictureBox
    Public WithEvents Pic_sec_13a As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents cboPreviousSections As System.Windows.Forms.ComboBox
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents Image4 As System.Windows.Forms.PictureBox
    Public WithEvents lbl_warning As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents lbl_H_web As System.Windows.Forms.Label
    Public WithEvents lbl_T_web As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lbl_T_in As System.Windows.Forms.Label
    Public WithEvents lbl_W_in As System.Windows.Forms.Label
    Public WithEvents lbl_T_out As System.Windows.Forms.Label
    Public WithEvents lbl_W_out As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label2_1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdReturn As System.Windows.Forms.Button
    Public WithEvents Pic_draw As System.Windows.Forms.PictureBox
    Public WithEvents cmd_to_analysis As System.Windows.Forms.Button
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lbl_k_out As System.Windows.Forms.Label
    Public WithEvents lbl_k_in As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents lbl_sect_area As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents lbl_sect_I As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents lbl_sect_z_out As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents lbl_sect_z_in As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents lbl_Rc As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents lbl_ring_rad As System.Windows.Forms.Label
    Public WithEvents Label2_0 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Pic_sec_15 As System.Windows.Forms.PictureBox
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecentSections As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog

End Class
