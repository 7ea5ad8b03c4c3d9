Partial Friend Class frm_convert_units
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_convert_units))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnu_exit = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnuHelpM_0 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.cmd_done = New System.Windows.Forms.Button()
		Me.tabConvert = New System.Windows.Forms.TabControl()
		Me._tabConvert_TabPage0 = New System.Windows.Forms.TabPage()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.opt_L_6 = New System.Windows.Forms.RadioButton()
		Me.opt_L_5 = New System.Windows.Forms.RadioButton()
		Me.opt_L_4 = New System.Windows.Forms.RadioButton()
		Me.opt_L_3 = New System.Windows.Forms.RadioButton()
		Me.opt_L_2 = New System.Windows.Forms.RadioButton()
		Me.opt_L_1 = New System.Windows.Forms.RadioButton()
		Me.opt_L_0 = New System.Windows.Forms.RadioButton()
		Me.txt_L = New System.Windows.Forms.TextBox()
		Me.lbl_i_L_3 = New System.Windows.Forms.Label()
		Me.lbl_i_L_2 = New System.Windows.Forms.Label()
		Me.lbl_i_L_1 = New System.Windows.Forms.Label()
		Me.lbl_i_L_0 = New System.Windows.Forms.Label()
		Me.lbl_m_L_2 = New System.Windows.Forms.Label()
		Me.lbl_m_L_1 = New System.Windows.Forms.Label()
		Me.lbl_m_L_0 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me._tabConvert_TabPage1 = New System.Windows.Forms.TabPage()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.opt_F_7 = New System.Windows.Forms.RadioButton()
		Me.opt_F_6 = New System.Windows.Forms.RadioButton()
		Me.opt_F_5 = New System.Windows.Forms.RadioButton()
		Me.opt_F_4 = New System.Windows.Forms.RadioButton()
		Me.opt_F_3 = New System.Windows.Forms.RadioButton()
		Me.opt_F_2 = New System.Windows.Forms.RadioButton()
		Me.txt_F = New System.Windows.Forms.TextBox()
		Me.opt_F_0 = New System.Windows.Forms.RadioButton()
		Me.opt_F_1 = New System.Windows.Forms.RadioButton()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.lbl_m_F_0 = New System.Windows.Forms.Label()
		Me.lbl_m_F_1 = New System.Windows.Forms.Label()
		Me.lbl_m_F_2 = New System.Windows.Forms.Label()
		Me.lbl_m_F_3 = New System.Windows.Forms.Label()
		Me.lbl_i_F_0 = New System.Windows.Forms.Label()
		Me.lbl_i_F_1 = New System.Windows.Forms.Label()
		Me.lbl_i_F_2 = New System.Windows.Forms.Label()
		Me.lbl_i_F_3 = New System.Windows.Forms.Label()
		Me._tabConvert_TabPage2 = New System.Windows.Forms.TabPage()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.opt_S_8 = New System.Windows.Forms.RadioButton()
		Me.opt_S_7 = New System.Windows.Forms.RadioButton()
		Me.opt_S_6 = New System.Windows.Forms.RadioButton()
		Me.opt_S_5 = New System.Windows.Forms.RadioButton()
		Me.opt_S_4 = New System.Windows.Forms.RadioButton()
		Me.opt_S_3 = New System.Windows.Forms.RadioButton()
		Me.opt_S_2 = New System.Windows.Forms.RadioButton()
		Me.opt_S_1 = New System.Windows.Forms.RadioButton()
		Me.opt_S_0 = New System.Windows.Forms.RadioButton()
		Me.txt_S = New System.Windows.Forms.TextBox()
		Me.lbl_i_S_3 = New System.Windows.Forms.Label()
		Me.lbl_i_S_2 = New System.Windows.Forms.Label()
		Me.lbl_i_S_1 = New System.Windows.Forms.Label()
		Me.lbl_i_S_0 = New System.Windows.Forms.Label()
		Me.lbl_m_S_3 = New System.Windows.Forms.Label()
		Me.lbl_m_S_2 = New System.Windows.Forms.Label()
		Me.lbl_m_S_1 = New System.Windows.Forms.Label()
		Me.lbl_m_S_0 = New System.Windows.Forms.Label()
		Me.lbl_m_S_4 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me._tabConvert_TabPage3 = New System.Windows.Forms.TabPage()
		Me.Frame4 = New System.Windows.Forms.GroupBox()
		Me.opt_V_6 = New System.Windows.Forms.RadioButton()
		Me.opt_V_5 = New System.Windows.Forms.RadioButton()
		Me.opt_V_4 = New System.Windows.Forms.RadioButton()
		Me.opt_V_3 = New System.Windows.Forms.RadioButton()
		Me.opt_V_2 = New System.Windows.Forms.RadioButton()
		Me.opt_V_1 = New System.Windows.Forms.RadioButton()
		Me.opt_V_0 = New System.Windows.Forms.RadioButton()
		Me.txt_V = New System.Windows.Forms.TextBox()
		Me.lbl_i_V_3 = New System.Windows.Forms.Label()
		Me.lbl_i_V_2 = New System.Windows.Forms.Label()
		Me.lbl_i_V_1 = New System.Windows.Forms.Label()
		Me.lbl_i_V_0 = New System.Windows.Forms.Label()
		Me.lbl_m_V_2 = New System.Windows.Forms.Label()
		Me.lbl_m_V_1 = New System.Windows.Forms.Label()
		Me.lbl_m_V_0 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me._tabConvert_TabPage4 = New System.Windows.Forms.TabPage()
		Me.Frame6 = New System.Windows.Forms.GroupBox()
		Me.opt_O_7 = New System.Windows.Forms.RadioButton()
		Me.opt_O_6 = New System.Windows.Forms.RadioButton()
		Me.opt_O_5 = New System.Windows.Forms.RadioButton()
		Me.opt_O_4 = New System.Windows.Forms.RadioButton()
		Me.opt_O_3 = New System.Windows.Forms.RadioButton()
		Me.opt_O_2 = New System.Windows.Forms.RadioButton()
		Me.opt_O_1 = New System.Windows.Forms.RadioButton()
		Me.opt_O_0 = New System.Windows.Forms.RadioButton()
		Me.txt_O = New System.Windows.Forms.TextBox()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.lbl_out_O_7 = New System.Windows.Forms.Label()
		Me.lbl_out_O_0 = New System.Windows.Forms.Label()
		Me.lbl_out_O_1 = New System.Windows.Forms.Label()
		Me.lbl_out_O_2 = New System.Windows.Forms.Label()
		Me.lbl_out_O_3 = New System.Windows.Forms.Label()
		Me.lbl_out_O_6 = New System.Windows.Forms.Label()
		Me.lbl_out_O_5 = New System.Windows.Forms.Label()
		Me.lbl_out_O_4 = New System.Windows.Forms.Label()
		Me.MainMenu1.SuspendLayout()
		Me.tabConvert.SuspendLayout()
		Me._tabConvert_TabPage0.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me._tabConvert_TabPage1.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me._tabConvert_TabPage2.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me._tabConvert_TabPage3.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me._tabConvert_TabPage4.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem(){Me.mnu_exit, Me._mnuHelpM_0})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(338, 24)
		Me.MainMenu1.TabIndex = 2
		'
		'mnu_exit
		'
		Me.mnu_exit.Name = "mnu_exit"
		Me.mnu_exit.Size = New System.Drawing.Size(37, 20)
		Me.mnu_exit.Text = "&Exit"
		'
		'_mnuHelpM_0
		'
		Me._mnuHelpM_0.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem(){Me.mnuHelpAbout})
		Me._mnuHelpM_0.Name = "_mnuHelpM_0"
		Me._mnuHelpM_0.Size = New System.Drawing.Size(44, 20)
		Me._mnuHelpM_0.Text = "Help"
		'
		'mnuHelpAbout
		'
		Me.mnuHelpAbout.Name = "mnuHelpAbout"
		Me.mnuHelpAbout.Size = New System.Drawing.Size(107, 22)
		Me.mnuHelpAbout.Text = "About"
		'
		'cmd_done
		'
		Me.cmd_done.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_done.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_done.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_done.Location = New System.Drawing.Point(110, 285)
		Me.cmd_done.Name = "cmd_done"
		Me.cmd_done.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_done.Size = New System.Drawing.Size(136, 22)
		Me.cmd_done.TabIndex = 0
		Me.cmd_done.Text = "Done"
		Me.cmd_done.UseVisualStyleBackColor = True
		'
		'tabConvert
		'
		Me.tabConvert.Controls.Add(Me._tabConvert_TabPage0)
		Me.tabConvert.Controls.Add(Me._tabConvert_TabPage1)
		Me.tabConvert.Controls.Add(Me._tabConvert_TabPage2)
		Me.tabConvert.Controls.Add(Me._tabConvert_TabPage3)
		Me.tabConvert.Controls.Add(Me._tabConvert_TabPage4)
		Me.tabConvert.ItemSize = New System.Drawing.Size(42, 22)
		Me.tabConvert.Location = New System.Drawing.Point(12, 27)
		Me.tabConvert.Name = "tabConvert"
		Me.tabConvert.SelectedIndex = 4
		Me.tabConvert.Size = New System.Drawing.Size(318, 253)
		Me.tabConvert.TabIndex = 1
		'
		'_tabConvert_TabPage0
		'
		Me._tabConvert_TabPage0.Controls.Add(Me.Frame2)
		Me._tabConvert_TabPage0.Location = New System.Drawing.Point(4, 26)
		Me._tabConvert_TabPage0.Name = "_tabConvert_TabPage0"
		Me._tabConvert_TabPage0.Size = New System.Drawing.Size(310, 223)
		Me._tabConvert_TabPage0.TabIndex = 0
		Me._tabConvert_TabPage0.Text = "Length"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.opt_L_6)
		Me.Frame2.Controls.Add(Me.opt_L_5)
		Me.Frame2.Controls.Add(Me.opt_L_4)
		Me.Frame2.Controls.Add(Me.opt_L_3)
		Me.Frame2.Controls.Add(Me.opt_L_2)
		Me.Frame2.Controls.Add(Me.opt_L_1)
		Me.Frame2.Controls.Add(Me.opt_L_0)
		Me.Frame2.Controls.Add(Me.txt_L)
		Me.Frame2.Controls.Add(Me.lbl_i_L_3)
		Me.Frame2.Controls.Add(Me.lbl_i_L_2)
		Me.Frame2.Controls.Add(Me.lbl_i_L_1)
		Me.Frame2.Controls.Add(Me.lbl_i_L_0)
		Me.Frame2.Controls.Add(Me.lbl_m_L_2)
		Me.Frame2.Controls.Add(Me.lbl_m_L_1)
		Me.Frame2.Controls.Add(Me.lbl_m_L_0)
		Me.Frame2.Controls.Add(Me.Label1)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(0, 0)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(304, 220)
		Me.Frame2.TabIndex = 21
		Me.Frame2.TabStop = False
		'
		'opt_L_6
		'
		Me.opt_L_6.BackColor = System.Drawing.SystemColors.Control
		Me.opt_L_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_L_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_L_6.Location = New System.Drawing.Point(162, 162)
		Me.opt_L_6.Name = "opt_L_6"
		Me.opt_L_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_L_6.Size = New System.Drawing.Size(100, 20)
		Me.opt_L_6.TabIndex = 37
		Me.opt_L_6.TabStop = True
		Me.opt_L_6.Text = "miles"
		Me.opt_L_6.UseVisualStyleBackColor = False
		'
		'opt_L_5
		'
		Me.opt_L_5.BackColor = System.Drawing.SystemColors.Control
		Me.opt_L_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_L_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_L_5.Location = New System.Drawing.Point(162, 144)
		Me.opt_L_5.Name = "opt_L_5"
		Me.opt_L_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_L_5.Size = New System.Drawing.Size(100, 20)
		Me.opt_L_5.TabIndex = 36
		Me.opt_L_5.TabStop = True
		Me.opt_L_5.Text = "yards"
		Me.opt_L_5.UseVisualStyleBackColor = False
		'
		'opt_L_4
		'
		Me.opt_L_4.BackColor = System.Drawing.SystemColors.Control
		Me.opt_L_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_L_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_L_4.Location = New System.Drawing.Point(162, 126)
		Me.opt_L_4.Name = "opt_L_4"
		Me.opt_L_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_L_4.Size = New System.Drawing.Size(100, 20)
		Me.opt_L_4.TabIndex = 35
		Me.opt_L_4.TabStop = True
		Me.opt_L_4.Text = "feet"
		Me.opt_L_4.UseVisualStyleBackColor = False
		'
		'opt_L_3
		'
		Me.opt_L_3.BackColor = System.Drawing.SystemColors.Control
		Me.opt_L_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_L_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_L_3.Location = New System.Drawing.Point(162, 108)
		Me.opt_L_3.Name = "opt_L_3"
		Me.opt_L_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_L_3.Size = New System.Drawing.Size(100, 20)
		Me.opt_L_3.TabIndex = 34
		Me.opt_L_3.TabStop = True
		Me.opt_L_3.Text = "inches"
		Me.opt_L_3.UseVisualStyleBackColor = False
		'
		'opt_L_2
		'
		Me.opt_L_2.BackColor = System.Drawing.SystemColors.Control
		Me.opt_L_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_L_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_L_2.Location = New System.Drawing.Point(162, 78)
		Me.opt_L_2.Name = "opt_L_2"
		Me.opt_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_L_2.Size = New System.Drawing.Size(100, 20)
		Me.opt_L_2.TabIndex = 33
		Me.opt_L_2.TabStop = True
		Me.opt_L_2.Text = "kilometres"
		Me.opt_L_2.UseVisualStyleBackColor = False
		'
		'opt_L_1
		'
		Me.opt_L_1.BackColor = System.Drawing.SystemColors.Control
		Me.opt_L_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_L_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_L_1.Location = New System.Drawing.Point(162, 60)
		Me.opt_L_1.Name = "opt_L_1"
		Me.opt_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_L_1.Size = New System.Drawing.Size(100, 20)
		Me.opt_L_1.TabIndex = 32
		Me.opt_L_1.TabStop = True
		Me.opt_L_1.Text = "metres"
		Me.opt_L_1.UseVisualStyleBackColor = False
		'
		'opt_L_0
		'
		Me.opt_L_0.BackColor = System.Drawing.SystemColors.Control
		Me.opt_L_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_L_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_L_0.Location = New System.Drawing.Point(162, 42)
		Me.opt_L_0.Name = "opt_L_0"
		Me.opt_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_L_0.Size = New System.Drawing.Size(100, 20)
		Me.opt_L_0.TabIndex = 31
		Me.opt_L_0.TabStop = True
		Me.opt_L_0.Text = "millimetres"
		Me.opt_L_0.UseVisualStyleBackColor = False
		'
		'txt_L
		'
		Me.txt_L.AcceptsReturn = True
		Me.txt_L.BackColor = System.Drawing.SystemColors.Window
		Me.txt_L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_L.Location = New System.Drawing.Point(162, 15)
		Me.txt_L.MaxLength = 0
		Me.txt_L.Name = "txt_L"
		Me.txt_L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_L.Size = New System.Drawing.Size(94, 20)
		Me.txt_L.TabIndex = 22
		Me.txt_L.Text = " "
		'
		'lbl_i_L_3
		'
		Me.lbl_i_L_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_L_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_L_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_L_3.Location = New System.Drawing.Point(9, 167)
		Me.lbl_i_L_3.Name = "lbl_i_L_3"
		Me.lbl_i_L_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_L_3.Size = New System.Drawing.Size(146, 16)
		Me.lbl_i_L_3.TabIndex = 30
		Me.lbl_i_L_3.Text = " "
		Me.lbl_i_L_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_L_2
		'
		Me.lbl_i_L_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_L_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_L_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_L_2.Location = New System.Drawing.Point(9, 148)
		Me.lbl_i_L_2.Name = "lbl_i_L_2"
		Me.lbl_i_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_L_2.Size = New System.Drawing.Size(146, 16)
		Me.lbl_i_L_2.TabIndex = 29
		Me.lbl_i_L_2.Text = " "
		Me.lbl_i_L_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_L_1
		'
		Me.lbl_i_L_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_L_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_L_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_L_1.Location = New System.Drawing.Point(9, 129)
		Me.lbl_i_L_1.Name = "lbl_i_L_1"
		Me.lbl_i_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_L_1.Size = New System.Drawing.Size(146, 16)
		Me.lbl_i_L_1.TabIndex = 28
		Me.lbl_i_L_1.Text = " "
		Me.lbl_i_L_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_L_0
		'
		Me.lbl_i_L_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_L_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_L_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_L_0.Location = New System.Drawing.Point(9, 110)
		Me.lbl_i_L_0.Name = "lbl_i_L_0"
		Me.lbl_i_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_L_0.Size = New System.Drawing.Size(146, 16)
		Me.lbl_i_L_0.TabIndex = 27
		Me.lbl_i_L_0.Text = " "
		Me.lbl_i_L_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_L_2
		'
		Me.lbl_m_L_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_L_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_L_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_L_2.Location = New System.Drawing.Point(9, 82)
		Me.lbl_m_L_2.Name = "lbl_m_L_2"
		Me.lbl_m_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_L_2.Size = New System.Drawing.Size(146, 16)
		Me.lbl_m_L_2.TabIndex = 26
		Me.lbl_m_L_2.Text = " "
		Me.lbl_m_L_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_L_1
		'
		Me.lbl_m_L_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_L_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_L_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_L_1.Location = New System.Drawing.Point(9, 63)
		Me.lbl_m_L_1.Name = "lbl_m_L_1"
		Me.lbl_m_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_L_1.Size = New System.Drawing.Size(146, 16)
		Me.lbl_m_L_1.TabIndex = 25
		Me.lbl_m_L_1.Text = " "
		Me.lbl_m_L_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_L_0
		'
		Me.lbl_m_L_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_L_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_L_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_L_0.Location = New System.Drawing.Point(9, 44)
		Me.lbl_m_L_0.Name = "lbl_m_L_0"
		Me.lbl_m_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_L_0.Size = New System.Drawing.Size(146, 16)
		Me.lbl_m_L_0.TabIndex = 24
		Me.lbl_m_L_0.Text = " "
		Me.lbl_m_L_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(111, 18)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(46, 16)
		Me.Label1.TabIndex = 23
		Me.Label1.Text = "Convert"
		'
		'_tabConvert_TabPage1
		'
		Me._tabConvert_TabPage1.Controls.Add(Me.Frame1)
		Me._tabConvert_TabPage1.Location = New System.Drawing.Point(4, 21)
		Me._tabConvert_TabPage1.Name = "_tabConvert_TabPage1"
		Me._tabConvert_TabPage1.Size = New System.Drawing.Size(310, 225)
		Me._tabConvert_TabPage1.TabIndex = 1
		Me._tabConvert_TabPage1.Text = "Force, mass"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.opt_F_7)
		Me.Frame1.Controls.Add(Me.opt_F_6)
		Me.Frame1.Controls.Add(Me.opt_F_5)
		Me.Frame1.Controls.Add(Me.opt_F_4)
		Me.Frame1.Controls.Add(Me.opt_F_3)
		Me.Frame1.Controls.Add(Me.opt_F_2)
		Me.Frame1.Controls.Add(Me.txt_F)
		Me.Frame1.Controls.Add(Me.opt_F_0)
		Me.Frame1.Controls.Add(Me.opt_F_1)
		Me.Frame1.Controls.Add(Me.Label7)
		Me.Frame1.Controls.Add(Me.lbl_m_F_0)
		Me.Frame1.Controls.Add(Me.lbl_m_F_1)
		Me.Frame1.Controls.Add(Me.lbl_m_F_2)
		Me.Frame1.Controls.Add(Me.lbl_m_F_3)
		Me.Frame1.Controls.Add(Me.lbl_i_F_0)
		Me.Frame1.Controls.Add(Me.lbl_i_F_1)
		Me.Frame1.Controls.Add(Me.lbl_i_F_2)
		Me.Frame1.Controls.Add(Me.lbl_i_F_3)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(0, 0)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(304, 220)
		Me.Frame1.TabIndex = 2
		Me.Frame1.TabStop = False
		'
		'opt_F_7
		'
		Me.opt_F_7.BackColor = System.Drawing.SystemColors.Control
		Me.opt_F_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_F_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_F_7.Location = New System.Drawing.Point(162, 156)
		Me.opt_F_7.Name = "opt_F_7"
		Me.opt_F_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_F_7.Size = New System.Drawing.Size(120, 20)
		Me.opt_F_7.TabIndex = 20
		Me.opt_F_7.TabStop = True
		Me.opt_F_7.Text = "imperial ton"
		Me.opt_F_7.UseVisualStyleBackColor = False
		'
		'opt_F_6
		'
		Me.opt_F_6.BackColor = System.Drawing.SystemColors.Control
		Me.opt_F_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_F_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_F_6.Location = New System.Drawing.Point(162, 174)
		Me.opt_F_6.Name = "opt_F_6"
		Me.opt_F_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_F_6.Size = New System.Drawing.Size(120, 20)
		Me.opt_F_6.TabIndex = 19
		Me.opt_F_6.TabStop = True
		Me.opt_F_6.Text = "US short ton"
		Me.opt_F_6.UseVisualStyleBackColor = False
		'
		'opt_F_5
		'
		Me.opt_F_5.BackColor = System.Drawing.SystemColors.Control
		Me.opt_F_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_F_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_F_5.Location = New System.Drawing.Point(162, 120)
		Me.opt_F_5.Name = "opt_F_5"
		Me.opt_F_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_F_5.Size = New System.Drawing.Size(120, 20)
		Me.opt_F_5.TabIndex = 18
		Me.opt_F_5.TabStop = True
		Me.opt_F_5.Text = "pounds"
		Me.opt_F_5.UseVisualStyleBackColor = False
		'
		'opt_F_4
		'
		Me.opt_F_4.BackColor = System.Drawing.SystemColors.Control
		Me.opt_F_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_F_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_F_4.Location = New System.Drawing.Point(162, 138)
		Me.opt_F_4.Name = "opt_F_4"
		Me.opt_F_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_F_4.Size = New System.Drawing.Size(120, 20)
		Me.opt_F_4.TabIndex = 17
		Me.opt_F_4.TabStop = True
		Me.opt_F_4.Text = "kips"
		Me.opt_F_4.UseVisualStyleBackColor = False
		'
		'opt_F_3
		'
		Me.opt_F_3.BackColor = System.Drawing.SystemColors.Control
		Me.opt_F_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_F_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_F_3.Location = New System.Drawing.Point(162, 78)
		Me.opt_F_3.Name = "opt_F_3"
		Me.opt_F_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_F_3.Size = New System.Drawing.Size(120, 20)
		Me.opt_F_3.TabIndex = 16
		Me.opt_F_3.TabStop = True
		Me.opt_F_3.Text = "Newton (N)"
		Me.opt_F_3.UseVisualStyleBackColor = False
		'
		'opt_F_2
		'
		Me.opt_F_2.BackColor = System.Drawing.SystemColors.Control
		Me.opt_F_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_F_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_F_2.Location = New System.Drawing.Point(162, 96)
		Me.opt_F_2.Name = "opt_F_2"
		Me.opt_F_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_F_2.Size = New System.Drawing.Size(120, 20)
		Me.opt_F_2.TabIndex = 15
		Me.opt_F_2.TabStop = True
		Me.opt_F_2.Text = "kiloNewton (kN)"
		Me.opt_F_2.UseVisualStyleBackColor = False
		'
		'txt_F
		'
		Me.txt_F.AcceptsReturn = True
		Me.txt_F.BackColor = System.Drawing.SystemColors.Window
		Me.txt_F.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_F.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_F.Location = New System.Drawing.Point(162, 15)
		Me.txt_F.MaxLength = 0
		Me.txt_F.Name = "txt_F"
		Me.txt_F.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_F.Size = New System.Drawing.Size(94, 20)
		Me.txt_F.TabIndex = 5
		Me.txt_F.Text = " "
		'
		'opt_F_0
		'
		Me.opt_F_0.BackColor = System.Drawing.SystemColors.Control
		Me.opt_F_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_F_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_F_0.Location = New System.Drawing.Point(162, 42)
		Me.opt_F_0.Name = "opt_F_0"
		Me.opt_F_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_F_0.Size = New System.Drawing.Size(120, 20)
		Me.opt_F_0.TabIndex = 4
		Me.opt_F_0.TabStop = True
		Me.opt_F_0.Text = "kilogramme"
		Me.opt_F_0.UseVisualStyleBackColor = False
		'
		'opt_F_1
		'
		Me.opt_F_1.BackColor = System.Drawing.SystemColors.Control
		Me.opt_F_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_F_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_F_1.Location = New System.Drawing.Point(162, 60)
		Me.opt_F_1.Name = "opt_F_1"
		Me.opt_F_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_F_1.Size = New System.Drawing.Size(120, 20)
		Me.opt_F_1.TabIndex = 3
		Me.opt_F_1.TabStop = True
		Me.opt_F_1.Text = "tonne"
		Me.opt_F_1.UseVisualStyleBackColor = False
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label7.Location = New System.Drawing.Point(111, 18)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(49, 15)
		Me.Label7.TabIndex = 14
		Me.Label7.Text = "Convert"
		'
		'lbl_m_F_0
		'
		Me.lbl_m_F_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_F_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_F_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_F_0.Location = New System.Drawing.Point(9, 44)
		Me.lbl_m_F_0.Name = "lbl_m_F_0"
		Me.lbl_m_F_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_F_0.Size = New System.Drawing.Size(146, 15)
		Me.lbl_m_F_0.TabIndex = 13
		Me.lbl_m_F_0.Text = " "
		Me.lbl_m_F_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_F_1
		'
		Me.lbl_m_F_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_F_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_F_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_F_1.Location = New System.Drawing.Point(9, 63)
		Me.lbl_m_F_1.Name = "lbl_m_F_1"
		Me.lbl_m_F_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_F_1.Size = New System.Drawing.Size(146, 14)
		Me.lbl_m_F_1.TabIndex = 12
		Me.lbl_m_F_1.Text = " "
		Me.lbl_m_F_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_F_2
		'
		Me.lbl_m_F_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_F_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_F_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_F_2.Location = New System.Drawing.Point(9, 82)
		Me.lbl_m_F_2.Name = "lbl_m_F_2"
		Me.lbl_m_F_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_F_2.Size = New System.Drawing.Size(146, 13)
		Me.lbl_m_F_2.TabIndex = 11
		Me.lbl_m_F_2.Text = " "
		Me.lbl_m_F_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_F_3
		'
		Me.lbl_m_F_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_F_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_F_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_F_3.Location = New System.Drawing.Point(9, 99)
		Me.lbl_m_F_3.Name = "lbl_m_F_3"
		Me.lbl_m_F_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_F_3.Size = New System.Drawing.Size(146, 13)
		Me.lbl_m_F_3.TabIndex = 10
		Me.lbl_m_F_3.Text = " "
		Me.lbl_m_F_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_F_0
		'
		Me.lbl_i_F_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_F_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_F_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_F_0.Location = New System.Drawing.Point(9, 122)
		Me.lbl_i_F_0.Name = "lbl_i_F_0"
		Me.lbl_i_F_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_F_0.Size = New System.Drawing.Size(146, 13)
		Me.lbl_i_F_0.TabIndex = 9
		Me.lbl_i_F_0.Text = " "
		Me.lbl_i_F_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_F_1
		'
		Me.lbl_i_F_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_F_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_F_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_F_1.Location = New System.Drawing.Point(9, 140)
		Me.lbl_i_F_1.Name = "lbl_i_F_1"
		Me.lbl_i_F_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_F_1.Size = New System.Drawing.Size(146, 13)
		Me.lbl_i_F_1.TabIndex = 8
		Me.lbl_i_F_1.Text = " "
		Me.lbl_i_F_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_F_2
		'
		Me.lbl_i_F_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_F_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_F_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_F_2.Location = New System.Drawing.Point(9, 160)
		Me.lbl_i_F_2.Name = "lbl_i_F_2"
		Me.lbl_i_F_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_F_2.Size = New System.Drawing.Size(146, 13)
		Me.lbl_i_F_2.TabIndex = 7
		Me.lbl_i_F_2.Text = " "
		Me.lbl_i_F_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_F_3
		'
		Me.lbl_i_F_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_F_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_F_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_F_3.Location = New System.Drawing.Point(9, 178)
		Me.lbl_i_F_3.Name = "lbl_i_F_3"
		Me.lbl_i_F_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_F_3.Size = New System.Drawing.Size(146, 13)
		Me.lbl_i_F_3.TabIndex = 6
		Me.lbl_i_F_3.Text = " "
		Me.lbl_i_F_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_tabConvert_TabPage2
		'
		Me._tabConvert_TabPage2.Controls.Add(Me.Frame3)
		Me._tabConvert_TabPage2.Location = New System.Drawing.Point(4, 21)
		Me._tabConvert_TabPage2.Name = "_tabConvert_TabPage2"
		Me._tabConvert_TabPage2.Size = New System.Drawing.Size(310, 225)
		Me._tabConvert_TabPage2.TabIndex = 2
		Me._tabConvert_TabPage2.Text = "Pressure"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.opt_S_8)
		Me.Frame3.Controls.Add(Me.opt_S_7)
		Me.Frame3.Controls.Add(Me.opt_S_6)
		Me.Frame3.Controls.Add(Me.opt_S_5)
		Me.Frame3.Controls.Add(Me.opt_S_4)
		Me.Frame3.Controls.Add(Me.opt_S_3)
		Me.Frame3.Controls.Add(Me.opt_S_2)
		Me.Frame3.Controls.Add(Me.opt_S_1)
		Me.Frame3.Controls.Add(Me.opt_S_0)
		Me.Frame3.Controls.Add(Me.txt_S)
		Me.Frame3.Controls.Add(Me.lbl_i_S_3)
		Me.Frame3.Controls.Add(Me.lbl_i_S_2)
		Me.Frame3.Controls.Add(Me.lbl_i_S_1)
		Me.Frame3.Controls.Add(Me.lbl_i_S_0)
		Me.Frame3.Controls.Add(Me.lbl_m_S_3)
		Me.Frame3.Controls.Add(Me.lbl_m_S_2)
		Me.Frame3.Controls.Add(Me.lbl_m_S_1)
		Me.Frame3.Controls.Add(Me.lbl_m_S_0)
		Me.Frame3.Controls.Add(Me.lbl_m_S_4)
		Me.Frame3.Controls.Add(Me.Label8)
		Me.Frame3.Controls.Add(Me.Label13)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(0, 0)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(304, 220)
		Me.Frame3.TabIndex = 38
		Me.Frame3.TabStop = False
		'
		'opt_S_8
		'
		Me.opt_S_8.BackColor = System.Drawing.SystemColors.Control
		Me.opt_S_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_S_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_S_8.Location = New System.Drawing.Point(162, 189)
		Me.opt_S_8.Name = "opt_S_8"
		Me.opt_S_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_S_8.Size = New System.Drawing.Size(108, 20)
		Me.opt_S_8.TabIndex = 59
		Me.opt_S_8.TabStop = True
		Me.opt_S_8.Text = "imp. ton/ft2"
		Me.opt_S_8.UseVisualStyleBackColor = False
		'
		'opt_S_7
		'
		Me.opt_S_7.BackColor = System.Drawing.SystemColors.Control
		Me.opt_S_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_S_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_S_7.Location = New System.Drawing.Point(162, 171)
		Me.opt_S_7.Name = "opt_S_7"
		Me.opt_S_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_S_7.Size = New System.Drawing.Size(108, 20)
		Me.opt_S_7.TabIndex = 58
		Me.opt_S_7.TabStop = True
		Me.opt_S_7.Text = "kip/ins"
		Me.opt_S_7.UseVisualStyleBackColor = False
		'
		'opt_S_6
		'
		Me.opt_S_6.BackColor = System.Drawing.SystemColors.Control
		Me.opt_S_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_S_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_S_6.Location = New System.Drawing.Point(162, 153)
		Me.opt_S_6.Name = "opt_S_6"
		Me.opt_S_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_S_6.Size = New System.Drawing.Size(108, 20)
		Me.opt_S_6.TabIndex = 57
		Me.opt_S_6.TabStop = True
		Me.opt_S_6.Text = "pound/ft2"
		Me.opt_S_6.UseVisualStyleBackColor = False
		'
		'opt_S_5
		'
		Me.opt_S_5.BackColor = System.Drawing.SystemColors.Control
		Me.opt_S_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_S_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_S_5.Location = New System.Drawing.Point(162, 135)
		Me.opt_S_5.Name = "opt_S_5"
		Me.opt_S_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_S_5.Size = New System.Drawing.Size(108, 20)
		Me.opt_S_5.TabIndex = 56
		Me.opt_S_5.TabStop = True
		Me.opt_S_5.Text = "pound/inch2"
		Me.opt_S_5.UseVisualStyleBackColor = False
		'
		'opt_S_4
		'
		Me.opt_S_4.BackColor = System.Drawing.SystemColors.Control
		Me.opt_S_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_S_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_S_4.Location = New System.Drawing.Point(162, 114)
		Me.opt_S_4.Name = "opt_S_4"
		Me.opt_S_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_S_4.Size = New System.Drawing.Size(108, 20)
		Me.opt_S_4.TabIndex = 55
		Me.opt_S_4.TabStop = True
		Me.opt_S_4.Text = "bar"
		Me.opt_S_4.UseVisualStyleBackColor = False
		'
		'opt_S_3
		'
		Me.opt_S_3.BackColor = System.Drawing.SystemColors.Control
		Me.opt_S_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_S_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_S_3.Location = New System.Drawing.Point(162, 96)
		Me.opt_S_3.Name = "opt_S_3"
		Me.opt_S_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_S_3.Size = New System.Drawing.Size(108, 20)
		Me.opt_S_3.TabIndex = 54
		Me.opt_S_3.TabStop = True
		Me.opt_S_3.Text = "kg/cm2"
		Me.opt_S_3.UseVisualStyleBackColor = False
		'
		'opt_S_2
		'
		Me.opt_S_2.BackColor = System.Drawing.SystemColors.Control
		Me.opt_S_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_S_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_S_2.Location = New System.Drawing.Point(162, 78)
		Me.opt_S_2.Name = "opt_S_2"
		Me.opt_S_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_S_2.Size = New System.Drawing.Size(108, 20)
		Me.opt_S_2.TabIndex = 53
		Me.opt_S_2.TabStop = True
		Me.opt_S_2.Text = "MN/m2 (MPa)"
		Me.opt_S_2.UseVisualStyleBackColor = False
		'
		'opt_S_1
		'
		Me.opt_S_1.BackColor = System.Drawing.SystemColors.Control
		Me.opt_S_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_S_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_S_1.Location = New System.Drawing.Point(162, 60)
		Me.opt_S_1.Name = "opt_S_1"
		Me.opt_S_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_S_1.Size = New System.Drawing.Size(108, 20)
		Me.opt_S_1.TabIndex = 52
		Me.opt_S_1.TabStop = True
		Me.opt_S_1.Text = "kN/m2 (kPa)"
		Me.opt_S_1.UseVisualStyleBackColor = False
		'
		'opt_S_0
		'
		Me.opt_S_0.BackColor = System.Drawing.SystemColors.Control
		Me.opt_S_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_S_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_S_0.Location = New System.Drawing.Point(162, 42)
		Me.opt_S_0.Name = "opt_S_0"
		Me.opt_S_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_S_0.Size = New System.Drawing.Size(108, 20)
		Me.opt_S_0.TabIndex = 51
		Me.opt_S_0.TabStop = True
		Me.opt_S_0.Text = "N/m2 (Pa)"
		Me.opt_S_0.UseVisualStyleBackColor = False
		'
		'txt_S
		'
		Me.txt_S.AcceptsReturn = True
		Me.txt_S.BackColor = System.Drawing.SystemColors.Window
		Me.txt_S.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_S.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_S.Location = New System.Drawing.Point(163, 15)
		Me.txt_S.MaxLength = 0
		Me.txt_S.Name = "txt_S"
		Me.txt_S.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_S.Size = New System.Drawing.Size(88, 20)
		Me.txt_S.TabIndex = 39
		Me.txt_S.Text = " "
		'
		'lbl_i_S_3
		'
		Me.lbl_i_S_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_S_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_S_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_S_3.Location = New System.Drawing.Point(9, 192)
		Me.lbl_i_S_3.Name = "lbl_i_S_3"
		Me.lbl_i_S_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_S_3.Size = New System.Drawing.Size(146, 13)
		Me.lbl_i_S_3.TabIndex = 50
		Me.lbl_i_S_3.Text = " "
		Me.lbl_i_S_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_S_2
		'
		Me.lbl_i_S_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_S_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_S_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_S_2.Location = New System.Drawing.Point(9, 175)
		Me.lbl_i_S_2.Name = "lbl_i_S_2"
		Me.lbl_i_S_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_S_2.Size = New System.Drawing.Size(146, 13)
		Me.lbl_i_S_2.TabIndex = 49
		Me.lbl_i_S_2.Text = " "
		Me.lbl_i_S_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_S_1
		'
		Me.lbl_i_S_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_S_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_S_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_S_1.Location = New System.Drawing.Point(9, 157)
		Me.lbl_i_S_1.Name = "lbl_i_S_1"
		Me.lbl_i_S_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_S_1.Size = New System.Drawing.Size(146, 13)
		Me.lbl_i_S_1.TabIndex = 48
		Me.lbl_i_S_1.Text = " "
		Me.lbl_i_S_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_S_0
		'
		Me.lbl_i_S_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_S_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_S_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_S_0.Location = New System.Drawing.Point(9, 139)
		Me.lbl_i_S_0.Name = "lbl_i_S_0"
		Me.lbl_i_S_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_S_0.Size = New System.Drawing.Size(146, 13)
		Me.lbl_i_S_0.TabIndex = 47
		Me.lbl_i_S_0.Text = " "
		Me.lbl_i_S_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_S_3
		'
		Me.lbl_m_S_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_S_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_S_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_S_3.Location = New System.Drawing.Point(9, 100)
		Me.lbl_m_S_3.Name = "lbl_m_S_3"
		Me.lbl_m_S_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_S_3.Size = New System.Drawing.Size(146, 13)
		Me.lbl_m_S_3.TabIndex = 46
		Me.lbl_m_S_3.Text = " "
		Me.lbl_m_S_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_S_2
		'
		Me.lbl_m_S_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_S_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_S_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_S_2.Location = New System.Drawing.Point(9, 82)
		Me.lbl_m_S_2.Name = "lbl_m_S_2"
		Me.lbl_m_S_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_S_2.Size = New System.Drawing.Size(146, 13)
		Me.lbl_m_S_2.TabIndex = 45
		Me.lbl_m_S_2.Text = " "
		Me.lbl_m_S_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_S_1
		'
		Me.lbl_m_S_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_S_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_S_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_S_1.Location = New System.Drawing.Point(9, 63)
		Me.lbl_m_S_1.Name = "lbl_m_S_1"
		Me.lbl_m_S_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_S_1.Size = New System.Drawing.Size(146, 13)
		Me.lbl_m_S_1.TabIndex = 44
		Me.lbl_m_S_1.Text = " "
		Me.lbl_m_S_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_S_0
		'
		Me.lbl_m_S_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_S_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_S_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_S_0.Location = New System.Drawing.Point(9, 45)
		Me.lbl_m_S_0.Name = "lbl_m_S_0"
		Me.lbl_m_S_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_S_0.Size = New System.Drawing.Size(146, 13)
		Me.lbl_m_S_0.TabIndex = 43
		Me.lbl_m_S_0.Text = " "
		Me.lbl_m_S_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_S_4
		'
		Me.lbl_m_S_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_S_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_S_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_S_4.Location = New System.Drawing.Point(9, 118)
		Me.lbl_m_S_4.Name = "lbl_m_S_4"
		Me.lbl_m_S_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_S_4.Size = New System.Drawing.Size(146, 13)
		Me.lbl_m_S_4.TabIndex = 42
		Me.lbl_m_S_4.Text = " "
		Me.lbl_m_S_4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label8.Location = New System.Drawing.Point(111, 18)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(49, 15)
		Me.Label8.TabIndex = 41
		Me.Label8.Text = "Convert"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label13.Location = New System.Drawing.Point(6, 18)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(85, 16)
		Me.Label13.TabIndex = 40
		Me.Label13.Text = "(MPa = N/mm2)"
		'
		'_tabConvert_TabPage3
		'
		Me._tabConvert_TabPage3.Controls.Add(Me.Frame4)
		Me._tabConvert_TabPage3.Location = New System.Drawing.Point(4, 21)
		Me._tabConvert_TabPage3.Name = "_tabConvert_TabPage3"
		Me._tabConvert_TabPage3.Size = New System.Drawing.Size(310, 225)
		Me._tabConvert_TabPage3.TabIndex = 3
		Me._tabConvert_TabPage3.Text = "Volume"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.opt_V_6)
		Me.Frame4.Controls.Add(Me.opt_V_5)
		Me.Frame4.Controls.Add(Me.opt_V_4)
		Me.Frame4.Controls.Add(Me.opt_V_3)
		Me.Frame4.Controls.Add(Me.opt_V_2)
		Me.Frame4.Controls.Add(Me.opt_V_1)
		Me.Frame4.Controls.Add(Me.opt_V_0)
		Me.Frame4.Controls.Add(Me.txt_V)
		Me.Frame4.Controls.Add(Me.lbl_i_V_3)
		Me.Frame4.Controls.Add(Me.lbl_i_V_2)
		Me.Frame4.Controls.Add(Me.lbl_i_V_1)
		Me.Frame4.Controls.Add(Me.lbl_i_V_0)
		Me.Frame4.Controls.Add(Me.lbl_m_V_2)
		Me.Frame4.Controls.Add(Me.lbl_m_V_1)
		Me.Frame4.Controls.Add(Me.lbl_m_V_0)
		Me.Frame4.Controls.Add(Me.Label9)
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(0, 0)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(304, 220)
		Me.Frame4.TabIndex = 60
		Me.Frame4.TabStop = False
		'
		'opt_V_6
		'
		Me.opt_V_6.BackColor = System.Drawing.SystemColors.Control
		Me.opt_V_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_V_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_V_6.Location = New System.Drawing.Point(162, 171)
		Me.opt_V_6.Name = "opt_V_6"
		Me.opt_V_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_V_6.Size = New System.Drawing.Size(100, 20)
		Me.opt_V_6.TabIndex = 76
		Me.opt_V_6.TabStop = True
		Me.opt_V_6.Text = "US gallon"
		Me.opt_V_6.UseVisualStyleBackColor = False
		'
		'opt_V_5
		'
		Me.opt_V_5.BackColor = System.Drawing.SystemColors.Control
		Me.opt_V_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_V_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_V_5.Location = New System.Drawing.Point(162, 153)
		Me.opt_V_5.Name = "opt_V_5"
		Me.opt_V_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_V_5.Size = New System.Drawing.Size(100, 20)
		Me.opt_V_5.TabIndex = 75
		Me.opt_V_5.TabStop = True
		Me.opt_V_5.Text = "UK gallon"
		Me.opt_V_5.UseVisualStyleBackColor = False
		'
		'opt_V_4
		'
		Me.opt_V_4.BackColor = System.Drawing.SystemColors.Control
		Me.opt_V_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_V_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_V_4.Location = New System.Drawing.Point(162, 135)
		Me.opt_V_4.Name = "opt_V_4"
		Me.opt_V_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_V_4.Size = New System.Drawing.Size(100, 20)
		Me.opt_V_4.TabIndex = 74
		Me.opt_V_4.TabStop = True
		Me.opt_V_4.Text = "foot3"
		Me.opt_V_4.UseVisualStyleBackColor = False
		'
		'opt_V_3
		'
		Me.opt_V_3.BackColor = System.Drawing.SystemColors.Control
		Me.opt_V_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_V_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_V_3.Location = New System.Drawing.Point(162, 117)
		Me.opt_V_3.Name = "opt_V_3"
		Me.opt_V_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_V_3.Size = New System.Drawing.Size(100, 20)
		Me.opt_V_3.TabIndex = 73
		Me.opt_V_3.TabStop = True
		Me.opt_V_3.Text = "inch3"
		Me.opt_V_3.UseVisualStyleBackColor = False
		'
		'opt_V_2
		'
		Me.opt_V_2.BackColor = System.Drawing.SystemColors.Control
		Me.opt_V_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_V_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_V_2.Location = New System.Drawing.Point(162, 78)
		Me.opt_V_2.Name = "opt_V_2"
		Me.opt_V_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_V_2.Size = New System.Drawing.Size(100, 20)
		Me.opt_V_2.TabIndex = 72
		Me.opt_V_2.TabStop = True
		Me.opt_V_2.Text = "metre3"
		Me.opt_V_2.UseVisualStyleBackColor = False
		'
		'opt_V_1
		'
		Me.opt_V_1.BackColor = System.Drawing.SystemColors.Control
		Me.opt_V_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_V_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_V_1.Location = New System.Drawing.Point(162, 60)
		Me.opt_V_1.Name = "opt_V_1"
		Me.opt_V_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_V_1.Size = New System.Drawing.Size(100, 20)
		Me.opt_V_1.TabIndex = 71
		Me.opt_V_1.TabStop = True
		Me.opt_V_1.Text = "litre"
		Me.opt_V_1.UseVisualStyleBackColor = False
		'
		'opt_V_0
		'
		Me.opt_V_0.BackColor = System.Drawing.SystemColors.Control
		Me.opt_V_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_V_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_V_0.Location = New System.Drawing.Point(162, 42)
		Me.opt_V_0.Name = "opt_V_0"
		Me.opt_V_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_V_0.Size = New System.Drawing.Size(100, 20)
		Me.opt_V_0.TabIndex = 70
		Me.opt_V_0.TabStop = True
		Me.opt_V_0.Text = "cm3"
		Me.opt_V_0.UseVisualStyleBackColor = False
		'
		'txt_V
		'
		Me.txt_V.AcceptsReturn = True
		Me.txt_V.BackColor = System.Drawing.SystemColors.Window
		Me.txt_V.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_V.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_V.Location = New System.Drawing.Point(162, 15)
		Me.txt_V.MaxLength = 0
		Me.txt_V.Name = "txt_V"
		Me.txt_V.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_V.Size = New System.Drawing.Size(94, 20)
		Me.txt_V.TabIndex = 61
		Me.txt_V.Text = " "
		'
		'lbl_i_V_3
		'
		Me.lbl_i_V_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_V_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_V_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_V_3.Location = New System.Drawing.Point(9, 173)
		Me.lbl_i_V_3.Name = "lbl_i_V_3"
		Me.lbl_i_V_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_V_3.Size = New System.Drawing.Size(146, 16)
		Me.lbl_i_V_3.TabIndex = 69
		Me.lbl_i_V_3.Text = " "
		Me.lbl_i_V_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_V_2
		'
		Me.lbl_i_V_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_V_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_V_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_V_2.Location = New System.Drawing.Point(9, 154)
		Me.lbl_i_V_2.Name = "lbl_i_V_2"
		Me.lbl_i_V_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_V_2.Size = New System.Drawing.Size(146, 16)
		Me.lbl_i_V_2.TabIndex = 68
		Me.lbl_i_V_2.Text = " "
		Me.lbl_i_V_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_V_1
		'
		Me.lbl_i_V_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_V_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_V_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_V_1.Location = New System.Drawing.Point(9, 136)
		Me.lbl_i_V_1.Name = "lbl_i_V_1"
		Me.lbl_i_V_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_V_1.Size = New System.Drawing.Size(146, 16)
		Me.lbl_i_V_1.TabIndex = 67
		Me.lbl_i_V_1.Text = " "
		Me.lbl_i_V_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_i_V_0
		'
		Me.lbl_i_V_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_i_V_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_i_V_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_i_V_0.Location = New System.Drawing.Point(9, 119)
		Me.lbl_i_V_0.Name = "lbl_i_V_0"
		Me.lbl_i_V_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_i_V_0.Size = New System.Drawing.Size(146, 16)
		Me.lbl_i_V_0.TabIndex = 66
		Me.lbl_i_V_0.Text = " "
		Me.lbl_i_V_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_V_2
		'
		Me.lbl_m_V_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_V_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_V_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_V_2.Location = New System.Drawing.Point(9, 81)
		Me.lbl_m_V_2.Name = "lbl_m_V_2"
		Me.lbl_m_V_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_V_2.Size = New System.Drawing.Size(146, 16)
		Me.lbl_m_V_2.TabIndex = 65
		Me.lbl_m_V_2.Text = " "
		Me.lbl_m_V_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_V_1
		'
		Me.lbl_m_V_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_V_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_V_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_V_1.Location = New System.Drawing.Point(9, 62)
		Me.lbl_m_V_1.Name = "lbl_m_V_1"
		Me.lbl_m_V_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_V_1.Size = New System.Drawing.Size(146, 16)
		Me.lbl_m_V_1.TabIndex = 64
		Me.lbl_m_V_1.Text = " "
		Me.lbl_m_V_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_m_V_0
		'
		Me.lbl_m_V_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_m_V_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_m_V_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_m_V_0.Location = New System.Drawing.Point(9, 43)
		Me.lbl_m_V_0.Name = "lbl_m_V_0"
		Me.lbl_m_V_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_m_V_0.Size = New System.Drawing.Size(146, 16)
		Me.lbl_m_V_0.TabIndex = 63
		Me.lbl_m_V_0.Text = " "
		Me.lbl_m_V_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label9.Location = New System.Drawing.Point(113, 18)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(49, 15)
		Me.Label9.TabIndex = 62
		Me.Label9.Text = "Convert"
		'
		'_tabConvert_TabPage4
		'
		Me._tabConvert_TabPage4.Controls.Add(Me.Frame6)
		Me._tabConvert_TabPage4.Location = New System.Drawing.Point(4, 21)
		Me._tabConvert_TabPage4.Name = "_tabConvert_TabPage4"
		Me._tabConvert_TabPage4.Size = New System.Drawing.Size(310, 225)
		Me._tabConvert_TabPage4.TabIndex = 4
		Me._tabConvert_TabPage4.Text = "Miscellaneous"
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.opt_O_7)
		Me.Frame6.Controls.Add(Me.opt_O_6)
		Me.Frame6.Controls.Add(Me.opt_O_5)
		Me.Frame6.Controls.Add(Me.opt_O_4)
		Me.Frame6.Controls.Add(Me.opt_O_3)
		Me.Frame6.Controls.Add(Me.opt_O_2)
		Me.Frame6.Controls.Add(Me.opt_O_1)
		Me.Frame6.Controls.Add(Me.opt_O_0)
		Me.Frame6.Controls.Add(Me.txt_O)
		Me.Frame6.Controls.Add(Me.Label10)
		Me.Frame6.Controls.Add(Me.lbl_out_O_7)
		Me.Frame6.Controls.Add(Me.lbl_out_O_0)
		Me.Frame6.Controls.Add(Me.lbl_out_O_1)
		Me.Frame6.Controls.Add(Me.lbl_out_O_2)
		Me.Frame6.Controls.Add(Me.lbl_out_O_3)
		Me.Frame6.Controls.Add(Me.lbl_out_O_6)
		Me.Frame6.Controls.Add(Me.lbl_out_O_5)
		Me.Frame6.Controls.Add(Me.lbl_out_O_4)
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(0, 0)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(304, 220)
		Me.Frame6.TabIndex = 77
		Me.Frame6.TabStop = False
		'
		'opt_O_7
		'
		Me.opt_O_7.BackColor = System.Drawing.SystemColors.Control
		Me.opt_O_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_O_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_O_7.Location = New System.Drawing.Point(162, 183)
		Me.opt_O_7.Name = "opt_O_7"
		Me.opt_O_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_O_7.Size = New System.Drawing.Size(100, 20)
		Me.opt_O_7.TabIndex = 95
		Me.opt_O_7.TabStop = True
		Me.opt_O_7.Text = "kip-inch"
		Me.opt_O_7.UseVisualStyleBackColor = False
		'
		'opt_O_6
		'
		Me.opt_O_6.BackColor = System.Drawing.SystemColors.Control
		Me.opt_O_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_O_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_O_6.Location = New System.Drawing.Point(162, 165)
		Me.opt_O_6.Name = "opt_O_6"
		Me.opt_O_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_O_6.Size = New System.Drawing.Size(100, 20)
		Me.opt_O_6.TabIndex = 94
		Me.opt_O_6.TabStop = True
		Me.opt_O_6.Text = "kN-m"
		Me.opt_O_6.UseVisualStyleBackColor = False
		'
		'opt_O_5
		'
		Me.opt_O_5.BackColor = System.Drawing.SystemColors.Control
		Me.opt_O_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_O_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_O_5.Location = New System.Drawing.Point(162, 138)
		Me.opt_O_5.Name = "opt_O_5"
		Me.opt_O_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_O_5.Size = New System.Drawing.Size(100, 20)
		Me.opt_O_5.TabIndex = 93
		Me.opt_O_5.TabStop = True
		Me.opt_O_5.Text = "pound/ft3"
		Me.opt_O_5.UseVisualStyleBackColor = False
		'
		'opt_O_4
		'
		Me.opt_O_4.BackColor = System.Drawing.SystemColors.Control
		Me.opt_O_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_O_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_O_4.Location = New System.Drawing.Point(162, 120)
		Me.opt_O_4.Name = "opt_O_4"
		Me.opt_O_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_O_4.Size = New System.Drawing.Size(100, 20)
		Me.opt_O_4.TabIndex = 92
		Me.opt_O_4.TabStop = True
		Me.opt_O_4.Text = "kg/metre3"
		Me.opt_O_4.UseVisualStyleBackColor = False
		'
		'opt_O_3
		'
		Me.opt_O_3.BackColor = System.Drawing.SystemColors.Control
		Me.opt_O_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_O_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_O_3.Location = New System.Drawing.Point(162, 96)
		Me.opt_O_3.Name = "opt_O_3"
		Me.opt_O_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_O_3.Size = New System.Drawing.Size(100, 20)
		Me.opt_O_3.TabIndex = 91
		Me.opt_O_3.TabStop = True
		Me.opt_O_3.Text = "miles/hour"
		Me.opt_O_3.UseVisualStyleBackColor = False
		'
		'opt_O_2
		'
		Me.opt_O_2.BackColor = System.Drawing.SystemColors.Control
		Me.opt_O_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_O_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_O_2.Location = New System.Drawing.Point(162, 78)
		Me.opt_O_2.Name = "opt_O_2"
		Me.opt_O_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_O_2.Size = New System.Drawing.Size(100, 20)
		Me.opt_O_2.TabIndex = 90
		Me.opt_O_2.TabStop = True
		Me.opt_O_2.Text = "feet/sec"
		Me.opt_O_2.UseVisualStyleBackColor = False
		'
		'opt_O_1
		'
		Me.opt_O_1.BackColor = System.Drawing.SystemColors.Control
		Me.opt_O_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_O_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_O_1.Location = New System.Drawing.Point(162, 60)
		Me.opt_O_1.Name = "opt_O_1"
		Me.opt_O_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_O_1.Size = New System.Drawing.Size(100, 20)
		Me.opt_O_1.TabIndex = 89
		Me.opt_O_1.TabStop = True
		Me.opt_O_1.Text = "km/hour"
		Me.opt_O_1.UseVisualStyleBackColor = False
		'
		'opt_O_0
		'
		Me.opt_O_0.BackColor = System.Drawing.SystemColors.Control
		Me.opt_O_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.opt_O_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opt_O_0.Location = New System.Drawing.Point(162, 42)
		Me.opt_O_0.Name = "opt_O_0"
		Me.opt_O_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opt_O_0.Size = New System.Drawing.Size(100, 20)
		Me.opt_O_0.TabIndex = 88
		Me.opt_O_0.TabStop = True
		Me.opt_O_0.Text = "metres/sec"
		Me.opt_O_0.UseVisualStyleBackColor = False
		'
		'txt_O
		'
		Me.txt_O.AcceptsReturn = True
		Me.txt_O.BackColor = System.Drawing.SystemColors.Window
		Me.txt_O.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_O.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_O.Location = New System.Drawing.Point(162, 15)
		Me.txt_O.MaxLength = 0
		Me.txt_O.Name = "txt_O"
		Me.txt_O.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_O.Size = New System.Drawing.Size(94, 20)
		Me.txt_O.TabIndex = 78
		Me.txt_O.Text = " "
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label10.Location = New System.Drawing.Point(108, 18)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(49, 15)
		Me.Label10.TabIndex = 87
		Me.Label10.Text = "Convert"
		'
		'lbl_out_O_7
		'
		Me.lbl_out_O_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_out_O_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_out_O_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_out_O_7.Location = New System.Drawing.Point(9, 185)
		Me.lbl_out_O_7.Name = "lbl_out_O_7"
		Me.lbl_out_O_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_out_O_7.Size = New System.Drawing.Size(146, 13)
		Me.lbl_out_O_7.TabIndex = 86
		Me.lbl_out_O_7.Text = " "
		Me.lbl_out_O_7.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_out_O_0
		'
		Me.lbl_out_O_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_out_O_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_out_O_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_out_O_0.Location = New System.Drawing.Point(9, 44)
		Me.lbl_out_O_0.Name = "lbl_out_O_0"
		Me.lbl_out_O_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_out_O_0.Size = New System.Drawing.Size(146, 14)
		Me.lbl_out_O_0.TabIndex = 85
		Me.lbl_out_O_0.Text = " "
		Me.lbl_out_O_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_out_O_1
		'
		Me.lbl_out_O_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_out_O_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_out_O_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_out_O_1.Location = New System.Drawing.Point(10, 64)
		Me.lbl_out_O_1.Name = "lbl_out_O_1"
		Me.lbl_out_O_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_out_O_1.Size = New System.Drawing.Size(146, 14)
		Me.lbl_out_O_1.TabIndex = 84
		Me.lbl_out_O_1.Text = " "
		Me.lbl_out_O_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_out_O_2
		'
		Me.lbl_out_O_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_out_O_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_out_O_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_out_O_2.Location = New System.Drawing.Point(10, 82)
		Me.lbl_out_O_2.Name = "lbl_out_O_2"
		Me.lbl_out_O_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_out_O_2.Size = New System.Drawing.Size(146, 13)
		Me.lbl_out_O_2.TabIndex = 83
		Me.lbl_out_O_2.Text = " "
		Me.lbl_out_O_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_out_O_3
		'
		Me.lbl_out_O_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_out_O_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_out_O_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_out_O_3.Location = New System.Drawing.Point(10, 100)
		Me.lbl_out_O_3.Name = "lbl_out_O_3"
		Me.lbl_out_O_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_out_O_3.Size = New System.Drawing.Size(146, 13)
		Me.lbl_out_O_3.TabIndex = 82
		Me.lbl_out_O_3.Text = " "
		Me.lbl_out_O_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_out_O_6
		'
		Me.lbl_out_O_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_out_O_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_out_O_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_out_O_6.Location = New System.Drawing.Point(9, 167)
		Me.lbl_out_O_6.Name = "lbl_out_O_6"
		Me.lbl_out_O_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_out_O_6.Size = New System.Drawing.Size(146, 13)
		Me.lbl_out_O_6.TabIndex = 81
		Me.lbl_out_O_6.Text = " "
		Me.lbl_out_O_6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_out_O_5
		'
		Me.lbl_out_O_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_out_O_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_out_O_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_out_O_5.Location = New System.Drawing.Point(9, 141)
		Me.lbl_out_O_5.Name = "lbl_out_O_5"
		Me.lbl_out_O_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_out_O_5.Size = New System.Drawing.Size(146, 13)
		Me.lbl_out_O_5.TabIndex = 80
		Me.lbl_out_O_5.Text = " "
		Me.lbl_out_O_5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_out_O_4
		'
		Me.lbl_out_O_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_out_O_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_out_O_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_out_O_4.Location = New System.Drawing.Point(9, 123)
		Me.lbl_out_O_4.Name = "lbl_out_O_4"
		Me.lbl_out_O_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_out_O_4.Size = New System.Drawing.Size(146, 13)
		Me.lbl_out_O_4.TabIndex = 79
		Me.lbl_out_O_4.Text = " "
		Me.lbl_out_O_4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'frm_convert_units
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(338, 312)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmd_done)
		Me.Controls.Add(Me.tabConvert)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(81, 67)
		Me.MaximizeBox = False
		Me.Name = "frm_convert_units"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Convert units"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.tabConvert.ResumeLayout(False)
		Me._tabConvert_TabPage0.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me._tabConvert_TabPage1.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me._tabConvert_TabPage2.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me._tabConvert_TabPage3.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me._tabConvert_TabPage4.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me.Frame6.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
