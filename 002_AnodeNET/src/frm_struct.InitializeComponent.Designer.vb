Partial Class frm_struct
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_struct))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSaveAnode = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileOpenanode = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileSaveFatigueWaves = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileOpenFatigueWaves = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBar = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintResultsM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_calc = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_exit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuHelp_2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.txt_theta = New System.Windows.Forms.TextBox
        Me.chk_anode = New System.Windows.Forms.CheckBox
        Me.txt_dbl_2 = New System.Windows.Forms.TextBox
        Me.txt_dbl_1 = New System.Windows.Forms.TextBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.opt_orient_1 = New System.Windows.Forms.RadioButton
        Me.opt_orient_0 = New System.Windows.Forms.RadioButton
        Me.txt_dbl_0 = New System.Windows.Forms.TextBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.opt_a_1 = New System.Windows.Forms.RadioButton
        Me.opt_a_0 = New System.Windows.Forms.RadioButton
        Me.txt_anode_d = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_c_2 = New System.Windows.Forms.TextBox
        Me.txt_c_1 = New System.Windows.Forms.TextBox
        Me.txt_c_0 = New System.Windows.Forms.TextBox
        Me.txt_a_in_7 = New System.Windows.Forms.TextBox
        Me.txt_a_in_6 = New System.Windows.Forms.TextBox
        Me.txt_a_in_5 = New System.Windows.Forms.TextBox
        Me.txt_a_in_4 = New System.Windows.Forms.TextBox
        Me.txt_a_in_3 = New System.Windows.Forms.TextBox
        Me.txt_a_in_2 = New System.Windows.Forms.TextBox
        Me.txt_a_in_1 = New System.Windows.Forms.TextBox
        Me.txt_a_in_0 = New System.Windows.Forms.TextBox
        Me._lbl_general_13 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me._lbl_general_23 = New System.Windows.Forms.Label
        Me._lbl_general_22 = New System.Windows.Forms.Label
        Me._lbl_general_21 = New System.Windows.Forms.Label
        Me.lbl_error = New System.Windows.Forms.Label
        Me.Image2 = New System.Windows.Forms.PictureBox
        Me._lbl_general_20 = New System.Windows.Forms.Label
        Me._lbl_general_19 = New System.Windows.Forms.Label
        Me._lbl_general_18 = New System.Windows.Forms.Label
        Me._lbl_general_12 = New System.Windows.Forms.Label
        Me._lbl_general_8 = New System.Windows.Forms.Label
        Me._lbl_general_11 = New System.Windows.Forms.Label
        Me._lbl_general_10 = New System.Windows.Forms.Label
        Me._lbl_general_9 = New System.Windows.Forms.Label
        Me._lbl_general_7 = New System.Windows.Forms.Label
        Me._lbl_general_6 = New System.Windows.Forms.Label
        Me.lbl_general_5 = New System.Windows.Forms.Label
        Me._lbl_general_4 = New System.Windows.Forms.Label
        Me.lbl_general_3 = New System.Windows.Forms.Label
        Me._lbl_general_2 = New System.Windows.Forms.Label
        Me.lbl_general_1 = New System.Windows.Forms.Label
        Me.lbl_general_0 = New System.Windows.Forms.Label
        Me.Image3 = New System.Windows.Forms.PictureBox
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.tabLoading = New System.Windows.Forms.TabControl
        Me.TabPagePile = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txt_pile = New System.Windows.Forms.TextBox
        Me.txt_accel_4 = New System.Windows.Forms.TextBox
        Me.txt_accel_1 = New System.Windows.Forms.TextBox
        Me.txt_accel_0 = New System.Windows.Forms.TextBox
        Me.txt_DAFmin = New System.Windows.Forms.TextBox
        Me.lbl_general_22_load = New System.Windows.Forms.Label
        Me.lbl_general_26_load = New System.Windows.Forms.Label
        Me.lbl_general_25_load = New System.Windows.Forms.Label
        Me.lbl_general_24_load = New System.Windows.Forms.Label
        Me.lbl_general_23_load = New System.Windows.Forms.Label
        Me.lbl_general_12_load = New System.Windows.Forms.Label
        Me.TabPageStorm = New System.Windows.Forms.TabPage
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.txt_hydro_7 = New System.Windows.Forms.TextBox
        Me.txt_hydro_6 = New System.Windows.Forms.TextBox
        Me.txt_hydro_5 = New System.Windows.Forms.TextBox
        Me.txt_hydro_4 = New System.Windows.Forms.TextBox
        Me.txt_hydro_3 = New System.Windows.Forms.TextBox
        Me.txt_hydro_2 = New System.Windows.Forms.TextBox
        Me.txt_hydro_1 = New System.Windows.Forms.TextBox
        Me.txt_hydro_0 = New System.Windows.Forms.TextBox
        Me.Frame4_1_load = New System.Windows.Forms.GroupBox
        Me.txt_allow_SF = New System.Windows.Forms.TextBox
        Me.txt_chord_A = New System.Windows.Forms.TextBox
        Me.Label4_load = New System.Windows.Forms.Label
        Me.Label5_load = New System.Windows.Forms.Label
        Me.Label10_load = New System.Windows.Forms.Label
        Me.Label2_0_load = New System.Windows.Forms.Label
        Me.Label1_load = New System.Windows.Forms.Label
        Me.lbl_general_10_load = New System.Windows.Forms.Label
        Me.lbl_general_9_load = New System.Windows.Forms.Label
        Me.lbl_general_8_load = New System.Windows.Forms.Label
        Me.lbl_general_3_load = New System.Windows.Forms.Label
        Me.lbl_general_2_load = New System.Windows.Forms.Label
        Me.lbl_general_1_load = New System.Windows.Forms.Label
        Me.TabPageFatigue = New System.Windows.Forms.TabPage
        Me._Frame5_0 = New System.Windows.Forms.GroupBox
        Me.grid_fatigue = New System.Windows.Forms.DataGridView
        Me.txt_hydro_8 = New System.Windows.Forms.TextBox
        Me.txt_hydro_9 = New System.Windows.Forms.TextBox
        Me.txt_hydro_10 = New System.Windows.Forms.TextBox
        Me.cmd_load_save = New System.Windows.Forms.Button
        Me.cmd_load_restore = New System.Windows.Forms.Button
        Me.txt_hydro_11 = New System.Windows.Forms.TextBox
        Me.txt_hydro_12 = New System.Windows.Forms.TextBox
        Me.cmd_clear_fatigue = New System.Windows.Forms.Button
        Me.cmd_fat_wave_enter = New System.Windows.Forms.Button
        Me.Label12_load = New System.Windows.Forms.Label
        Me.lbl_general_4_load = New System.Windows.Forms.Label
        Me.Label2_1_load = New System.Windows.Forms.Label
        Me.lbl_general_6_load = New System.Windows.Forms.Label
        Me.lbl_general_5_load = New System.Windows.Forms.Label
        Me.lbl_general_0_load = New System.Windows.Forms.Label
        Me._lbl_general_11_load = New System.Windows.Forms.Label
        Me.Label9_load = New System.Windows.Forms.Label
        Me.imgDefnHidden = New System.Windows.Forms.PictureBox
        Me.lbl_error_L = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblLine1 = New System.Windows.Forms.Label
        Me.lst_results = New System.Windows.Forms.ListBox
        Me.lbl_gen_17 = New System.Windows.Forms.Label
        Me.lbl_gen_16 = New System.Windows.Forms.Label
        Me.lbl_results_17 = New System.Windows.Forms.Label
        Me.lbl_results_16 = New System.Windows.Forms.Label
        Me.lbl_results_15 = New System.Windows.Forms.Label
        Me.lbl_results_14 = New System.Windows.Forms.Label
        Me.lbl_results_13 = New System.Windows.Forms.Label
        Me.lbl_results_12 = New System.Windows.Forms.Label
        Me.lbl_results_11 = New System.Windows.Forms.Label
        Me.lbl_results_10 = New System.Windows.Forms.Label
        Me.lbl_results_9 = New System.Windows.Forms.Label
        Me.lbl_results_8 = New System.Windows.Forms.Label
        Me.lbl_results_7 = New System.Windows.Forms.Label
        Me.lbl_results_6 = New System.Windows.Forms.Label
        Me.lbl_results_5 = New System.Windows.Forms.Label
        Me.lbl_results_4 = New System.Windows.Forms.Label
        Me.lbl_results_3 = New System.Windows.Forms.Label
        Me.lbl_results_2 = New System.Windows.Forms.Label
        Me.lbl_results_1 = New System.Windows.Forms.Label
        Me.lbl_results_0 = New System.Windows.Forms.Label
        Me.lbl_lst_results = New System.Windows.Forms.Label
        Me.lbl_gen_15 = New System.Windows.Forms.Label
        Me.lbl_gen_14 = New System.Windows.Forms.Label
        Me.lbl_gen_13 = New System.Windows.Forms.Label
        Me.lbl_pass_fail_1 = New System.Windows.Forms.Label
        Me.lbl_pass_fail_0 = New System.Windows.Forms.Label
        Me.lbl_gen_12 = New System.Windows.Forms.Label
        Me.lbl_gen_11 = New System.Windows.Forms.Label
        Me.lbl_gen_10 = New System.Windows.Forms.Label
        Me.lbl_gen_9 = New System.Windows.Forms.Label
        Me.lbl_gen_8 = New System.Windows.Forms.Label
        Me.lbl_gen_7 = New System.Windows.Forms.Label
        Me.lbl_gen_6 = New System.Windows.Forms.Label
        Me.lbl_gen_5 = New System.Windows.Forms.Label
        Me.lbl_gen_4 = New System.Windows.Forms.Label
        Me.lbl_gen_3 = New System.Windows.Forms.Label
        Me.lbl_gen_2 = New System.Windows.Forms.Label
        Me.lbl_gen_1 = New System.Windows.Forms.Label
        Me.lbl_gen_0 = New System.Windows.Forms.Label
        Me.cmdViewCalcDetails = New System.Windows.Forms.Button
        Me.MainMenu1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabLoading.SuspendLayout()
        Me.TabPagePile.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageStorm.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4_1_load.SuspendLayout()
        Me.TabPageFatigue.SuspendLayout()
        Me._Frame5_0.SuspendLayout()
        CType(Me.grid_fatigue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefnHidden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintResultsM, Me.mnu_calc, Me.mnu_exit, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1111, 24)
        Me.MainMenu1.TabIndex = 51
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileEdit, Me.mnuFileSaveAnode, Me.mnuFileOpenanode, Me.ToolStripMenuItem1, Me.mnuFileSaveFatigueWaves, Me.mnuFileOpenFatigueWaves, Me.mnuBar, Me.mnuFileExit})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "&File"
        '
        'mnuFileEdit
        '
        Me.mnuFileEdit.Name = "mnuFileEdit"
        Me.mnuFileEdit.Size = New System.Drawing.Size(187, 22)
        Me.mnuFileEdit.Text = "&Edit a file (text editor)"
        '
        'mnuFileSaveAnode
        '
        Me.mnuFileSaveAnode.Image = CType(resources.GetObject("mnuFileSaveAnode.Image"), System.Drawing.Image)
        Me.mnuFileSaveAnode.Name = "mnuFileSaveAnode"
        Me.mnuFileSaveAnode.Size = New System.Drawing.Size(187, 22)
        Me.mnuFileSaveAnode.Text = "&Save anode data.."
        '
        'mnuFileOpenanode
        '
        Me.mnuFileOpenanode.Image = CType(resources.GetObject("mnuFileOpenanode.Image"), System.Drawing.Image)
        Me.mnuFileOpenanode.Name = "mnuFileOpenanode"
        Me.mnuFileOpenanode.Size = New System.Drawing.Size(187, 22)
        Me.mnuFileOpenanode.Text = "&Open anode data.."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(184, 6)
        '
        'mnuFileSaveFatigueWaves
        '
        Me.mnuFileSaveFatigueWaves.Image = CType(resources.GetObject("mnuFileSaveFatigueWaves.Image"), System.Drawing.Image)
        Me.mnuFileSaveFatigueWaves.Name = "mnuFileSaveFatigueWaves"
        Me.mnuFileSaveFatigueWaves.Size = New System.Drawing.Size(187, 22)
        Me.mnuFileSaveFatigueWaves.Text = "Save fatigue waves..."
        '
        'mnuFileOpenFatigueWaves
        '
        Me.mnuFileOpenFatigueWaves.Image = CType(resources.GetObject("mnuFileOpenFatigueWaves.Image"), System.Drawing.Image)
        Me.mnuFileOpenFatigueWaves.Name = "mnuFileOpenFatigueWaves"
        Me.mnuFileOpenFatigueWaves.Size = New System.Drawing.Size(187, 22)
        Me.mnuFileOpenFatigueWaves.Text = "Open fatigue waves..."
        '
        'mnuBar
        '
        Me.mnuBar.Name = "mnuBar"
        Me.mnuBar.Size = New System.Drawing.Size(184, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(187, 22)
        Me.mnuFileExit.Text = "&Exit"
        '
        'mnuPrintResultsM
        '
        Me.mnuPrintResultsM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.PrintPreviewToolStripMenuItem})
        Me.mnuPrintResultsM.Name = "mnuPrintResultsM"
        Me.mnuPrintResultsM.Size = New System.Drawing.Size(81, 20)
        Me.mnuPrintResultsM.Text = "Print results"
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(143, 22)
        Me.mnuPrint.Text = "Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print preview"
        '
        'mnu_calc
        '
        Me.mnu_calc.Name = "mnu_calc"
        Me.mnu_calc.Size = New System.Drawing.Size(79, 20)
        Me.mnu_calc.Text = "&Calculator  "
        '
        'mnu_exit
        '
        Me.mnu_exit.Name = "mnu_exit"
        Me.mnu_exit.Size = New System.Drawing.Size(37, 20)
        Me.mnu_exit.Text = "&Exit"
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me._mnuHelp_2, Me.mnuHelpAbout})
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
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'txt_theta
        '
        Me.txt_theta.AcceptsReturn = True
        Me.txt_theta.BackColor = System.Drawing.SystemColors.Window
        Me.txt_theta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_theta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_theta.Location = New System.Drawing.Point(127, 394)
        Me.txt_theta.MaxLength = 0
        Me.txt_theta.Name = "txt_theta"
        Me.txt_theta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_theta.Size = New System.Drawing.Size(62, 20)
        Me.txt_theta.TabIndex = 9
        Me.txt_theta.Text = " "
        '
        'chk_anode
        '
        Me.chk_anode.BackColor = System.Drawing.SystemColors.Control
        Me.chk_anode.Checked = True
        Me.chk_anode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_anode.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_anode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_anode.Location = New System.Drawing.Point(58, 43)
        Me.chk_anode.Name = "chk_anode"
        Me.chk_anode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_anode.Size = New System.Drawing.Size(13, 13)
        Me.chk_anode.TabIndex = 45
        Me.chk_anode.Text = " "
        Me.chk_anode.UseVisualStyleBackColor = False
        '
        'txt_dbl_2
        '
        Me.txt_dbl_2.AcceptsReturn = True
        Me.txt_dbl_2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_dbl_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_dbl_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_dbl_2.Location = New System.Drawing.Point(479, 220)
        Me.txt_dbl_2.MaxLength = 0
        Me.txt_dbl_2.Name = "txt_dbl_2"
        Me.txt_dbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_dbl_2.Size = New System.Drawing.Size(76, 20)
        Me.txt_dbl_2.TabIndex = 15
        Me.txt_dbl_2.Text = " "
        '
        'txt_dbl_1
        '
        Me.txt_dbl_1.AcceptsReturn = True
        Me.txt_dbl_1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_dbl_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_dbl_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_dbl_1.Location = New System.Drawing.Point(479, 196)
        Me.txt_dbl_1.MaxLength = 0
        Me.txt_dbl_1.Name = "txt_dbl_1"
        Me.txt_dbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_dbl_1.Size = New System.Drawing.Size(76, 20)
        Me.txt_dbl_1.TabIndex = 14
        Me.txt_dbl_1.Text = " "
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.opt_orient_1)
        Me.Frame2.Controls.Add(Me.opt_orient_0)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(12, 315)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(179, 69)
        Me.Frame2.TabIndex = 35
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Orientation (pile driving only)"
        '
        'opt_orient_1
        '
        Me.opt_orient_1.BackColor = System.Drawing.SystemColors.Control
        Me.opt_orient_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opt_orient_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_orient_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_orient_1.Location = New System.Drawing.Point(15, 40)
        Me.opt_orient_1.Name = "opt_orient_1"
        Me.opt_orient_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_orient_1.Size = New System.Drawing.Size(150, 22)
        Me.opt_orient_1.TabIndex = 51
        Me.opt_orient_1.TabStop = True
        Me.opt_orient_1.Text = "plane 2 (ip is ""horizontal"")  "
        Me.opt_orient_1.UseVisualStyleBackColor = False
        '
        'opt_orient_0
        '
        Me.opt_orient_0.BackColor = System.Drawing.SystemColors.Control
        Me.opt_orient_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opt_orient_0.Checked = True
        Me.opt_orient_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_orient_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_orient_0.Location = New System.Drawing.Point(15, 18)
        Me.opt_orient_0.Name = "opt_orient_0"
        Me.opt_orient_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_orient_0.Size = New System.Drawing.Size(150, 21)
        Me.opt_orient_0.TabIndex = 50
        Me.opt_orient_0.TabStop = True
        Me.opt_orient_0.Text = "plane 1 (ip is ""vertical"") "
        Me.opt_orient_0.UseVisualStyleBackColor = False
        '
        'txt_dbl_0
        '
        Me.txt_dbl_0.AcceptsReturn = True
        Me.txt_dbl_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_dbl_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_dbl_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_dbl_0.Location = New System.Drawing.Point(479, 174)
        Me.txt_dbl_0.MaxLength = 0
        Me.txt_dbl_0.Name = "txt_dbl_0"
        Me.txt_dbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_dbl_0.Size = New System.Drawing.Size(76, 20)
        Me.txt_dbl_0.TabIndex = 13
        Me.txt_dbl_0.Text = " "
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.opt_a_1)
        Me.Frame1.Controls.Add(Me.chk_anode)
        Me.Frame1.Controls.Add(Me.opt_a_0)
        Me.Frame1.Controls.Add(Me.txt_anode_d)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 214)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(178, 94)
        Me.Frame1.TabIndex = 31
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Anode shape"
        '
        'opt_a_1
        '
        Me.opt_a_1.BackColor = System.Drawing.SystemColors.Control
        Me.opt_a_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opt_a_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_a_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_a_1.Location = New System.Drawing.Point(100, 40)
        Me.opt_a_1.Name = "opt_a_1"
        Me.opt_a_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_a_1.Size = New System.Drawing.Size(66, 25)
        Me.opt_a_1.TabIndex = 49
        Me.opt_a_1.TabStop = True
        Me.opt_a_1.Text = "square"
        Me.opt_a_1.UseVisualStyleBackColor = False
        '
        'opt_a_0
        '
        Me.opt_a_0.BackColor = System.Drawing.SystemColors.Control
        Me.opt_a_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opt_a_0.Checked = True
        Me.opt_a_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_a_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_a_0.Location = New System.Drawing.Point(99, 24)
        Me.opt_a_0.Name = "opt_a_0"
        Me.opt_a_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_a_0.Size = New System.Drawing.Size(67, 16)
        Me.opt_a_0.TabIndex = 48
        Me.opt_a_0.TabStop = True
        Me.opt_a_0.Text = "circular"
        Me.opt_a_0.UseVisualStyleBackColor = False
        '
        'txt_anode_d
        '
        Me.txt_anode_d.AcceptsReturn = True
        Me.txt_anode_d.BackColor = System.Drawing.SystemColors.Window
        Me.txt_anode_d.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_anode_d.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_anode_d.Location = New System.Drawing.Point(99, 68)
        Me.txt_anode_d.MaxLength = 0
        Me.txt_anode_d.Name = "txt_anode_d"
        Me.txt_anode_d.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_anode_d.Size = New System.Drawing.Size(67, 20)
        Me.txt_anode_d.TabIndex = 8
        Me.txt_anode_d.Text = " "
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(6, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(75, 45)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "ignore anode bending strength"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(23, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(76, 18)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "dimension  d"
        '
        'txt_c_2
        '
        Me.txt_c_2.AcceptsReturn = True
        Me.txt_c_2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_c_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_c_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_c_2.Location = New System.Drawing.Point(479, 113)
        Me.txt_c_2.MaxLength = 0
        Me.txt_c_2.Name = "txt_c_2"
        Me.txt_c_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_c_2.Size = New System.Drawing.Size(76, 20)
        Me.txt_c_2.TabIndex = 12
        Me.txt_c_2.Text = " "
        Me.txt_c_2.Visible = False
        '
        'txt_c_1
        '
        Me.txt_c_1.AcceptsReturn = True
        Me.txt_c_1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_c_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_c_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_c_1.Location = New System.Drawing.Point(479, 81)
        Me.txt_c_1.MaxLength = 0
        Me.txt_c_1.Name = "txt_c_1"
        Me.txt_c_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_c_1.Size = New System.Drawing.Size(76, 20)
        Me.txt_c_1.TabIndex = 11
        Me.txt_c_1.Text = " "
        Me.txt_c_1.Visible = False
        '
        'txt_c_0
        '
        Me.txt_c_0.AcceptsReturn = True
        Me.txt_c_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_c_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_c_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_c_0.Location = New System.Drawing.Point(479, 60)
        Me.txt_c_0.MaxLength = 0
        Me.txt_c_0.Name = "txt_c_0"
        Me.txt_c_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_c_0.Size = New System.Drawing.Size(76, 20)
        Me.txt_c_0.TabIndex = 10
        Me.txt_c_0.Text = " "
        '
        'txt_a_in_7
        '
        Me.txt_a_in_7.AcceptsReturn = True
        Me.txt_a_in_7.BackColor = System.Drawing.SystemColors.Window
        Me.txt_a_in_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_a_in_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_a_in_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_a_in_7.Location = New System.Drawing.Point(426, 250)
        Me.txt_a_in_7.MaxLength = 0
        Me.txt_a_in_7.Name = "txt_a_in_7"
        Me.txt_a_in_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_a_in_7.Size = New System.Drawing.Size(79, 20)
        Me.txt_a_in_7.TabIndex = 7
        Me.txt_a_in_7.Text = " "
        Me.txt_a_in_7.Visible = False
        '
        'txt_a_in_6
        '
        Me.txt_a_in_6.AcceptsReturn = True
        Me.txt_a_in_6.BackColor = System.Drawing.SystemColors.Window
        Me.txt_a_in_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_a_in_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_a_in_6.Location = New System.Drawing.Point(117, 182)
        Me.txt_a_in_6.MaxLength = 0
        Me.txt_a_in_6.Name = "txt_a_in_6"
        Me.txt_a_in_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_a_in_6.Size = New System.Drawing.Size(74, 20)
        Me.txt_a_in_6.TabIndex = 6
        Me.txt_a_in_6.Text = " "
        '
        'txt_a_in_5
        '
        Me.txt_a_in_5.AcceptsReturn = True
        Me.txt_a_in_5.BackColor = System.Drawing.SystemColors.Window
        Me.txt_a_in_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_a_in_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_a_in_5.Location = New System.Drawing.Point(117, 161)
        Me.txt_a_in_5.MaxLength = 0
        Me.txt_a_in_5.Name = "txt_a_in_5"
        Me.txt_a_in_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_a_in_5.Size = New System.Drawing.Size(74, 20)
        Me.txt_a_in_5.TabIndex = 5
        Me.txt_a_in_5.Text = " "
        '
        'txt_a_in_4
        '
        Me.txt_a_in_4.AcceptsReturn = True
        Me.txt_a_in_4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_a_in_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_a_in_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_a_in_4.Location = New System.Drawing.Point(117, 140)
        Me.txt_a_in_4.MaxLength = 0
        Me.txt_a_in_4.Name = "txt_a_in_4"
        Me.txt_a_in_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_a_in_4.Size = New System.Drawing.Size(74, 20)
        Me.txt_a_in_4.TabIndex = 4
        Me.txt_a_in_4.Text = " "
        '
        'txt_a_in_3
        '
        Me.txt_a_in_3.AcceptsReturn = True
        Me.txt_a_in_3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_a_in_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_a_in_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_a_in_3.Location = New System.Drawing.Point(117, 119)
        Me.txt_a_in_3.MaxLength = 0
        Me.txt_a_in_3.Name = "txt_a_in_3"
        Me.txt_a_in_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_a_in_3.Size = New System.Drawing.Size(74, 20)
        Me.txt_a_in_3.TabIndex = 3
        Me.txt_a_in_3.Text = " "
        '
        'txt_a_in_2
        '
        Me.txt_a_in_2.AcceptsReturn = True
        Me.txt_a_in_2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_a_in_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_a_in_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_a_in_2.Location = New System.Drawing.Point(117, 98)
        Me.txt_a_in_2.MaxLength = 0
        Me.txt_a_in_2.Name = "txt_a_in_2"
        Me.txt_a_in_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_a_in_2.Size = New System.Drawing.Size(74, 20)
        Me.txt_a_in_2.TabIndex = 2
        Me.txt_a_in_2.Text = " "
        '
        'txt_a_in_1
        '
        Me.txt_a_in_1.AcceptsReturn = True
        Me.txt_a_in_1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_a_in_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_a_in_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_a_in_1.Location = New System.Drawing.Point(117, 77)
        Me.txt_a_in_1.MaxLength = 0
        Me.txt_a_in_1.Name = "txt_a_in_1"
        Me.txt_a_in_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_a_in_1.Size = New System.Drawing.Size(74, 20)
        Me.txt_a_in_1.TabIndex = 1
        Me.txt_a_in_1.Text = " "
        '
        'txt_a_in_0
        '
        Me.txt_a_in_0.AcceptsReturn = True
        Me.txt_a_in_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_a_in_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_a_in_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_a_in_0.Location = New System.Drawing.Point(117, 56)
        Me.txt_a_in_0.MaxLength = 0
        Me.txt_a_in_0.Name = "txt_a_in_0"
        Me.txt_a_in_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_a_in_0.Size = New System.Drawing.Size(74, 20)
        Me.txt_a_in_0.TabIndex = 0
        Me.txt_a_in_0.Text = " "
        '
        '_lbl_general_13
        '
        Me._lbl_general_13.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_13.Location = New System.Drawing.Point(388, 79)
        Me._lbl_general_13.Name = "_lbl_general_13"
        Me._lbl_general_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_13.Size = New System.Drawing.Size(187, 31)
        Me._lbl_general_13.TabIndex = 47
        Me._lbl_general_13.Text = "(Used to calculate horizontal velocity increase around tubular)"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(13, 396)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(117, 16)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Angle theta (degrees)"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(382, 325)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(173, 87)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "NOTE: For wave loading, the program considers only out of plane loading (the gove" & _
            "rning case), regardless of user selected plane."
        '
        '_lbl_general_23
        '
        Me._lbl_general_23.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_23.Location = New System.Drawing.Point(385, 217)
        Me._lbl_general_23.Name = "_lbl_general_23"
        Me._lbl_general_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_23.Size = New System.Drawing.Size(88, 28)
        Me._lbl_general_23.TabIndex = 41
        Me._lbl_general_23.Text = "fillet weld leg length"
        '
        '_lbl_general_22
        '
        Me._lbl_general_22.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_22.Location = New System.Drawing.Point(386, 196)
        Me._lbl_general_22.Name = "_lbl_general_22"
        Me._lbl_general_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_22.Size = New System.Drawing.Size(88, 16)
        Me._lbl_general_22.TabIndex = 40
        Me._lbl_general_22.Text = "thickness"
        '
        '_lbl_general_21
        '
        Me._lbl_general_21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lbl_general_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lbl_general_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_21.Location = New System.Drawing.Point(117, 35)
        Me._lbl_general_21.Name = "_lbl_general_21"
        Me._lbl_general_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_21.Size = New System.Drawing.Size(197, 17)
        Me._lbl_general_21.TabIndex = 39
        Me._lbl_general_21.Text = "Dimensions for anode data are mm"
        Me._lbl_general_21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_error
        '
        Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_error.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_error.ForeColor = System.Drawing.Color.White
        Me.lbl_error.Location = New System.Drawing.Point(649, 377)
        Me.lbl_error.Name = "lbl_error"
        Me.lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_error.Size = New System.Drawing.Size(172, 37)
        Me.lbl_error.TabIndex = 37
        Me.lbl_error.Text = " "
        Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Image2
        '
        Me.Image2.BackColor = System.Drawing.Color.White
        Me.Image2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(208, 317)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(154, 104)
        Me.Image2.TabIndex = 48
        Me.Image2.TabStop = False
        '
        '_lbl_general_20
        '
        Me._lbl_general_20.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_20.Location = New System.Drawing.Point(382, 160)
        Me._lbl_general_20.Name = "_lbl_general_20"
        Me._lbl_general_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_20.Size = New System.Drawing.Size(213, 17)
        Me._lbl_general_20.TabIndex = 34
        Me._lbl_general_20.Text = "( Zero or blank if no doubler plate used.)"
        '
        '_lbl_general_19
        '
        Me._lbl_general_19.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_19.Location = New System.Drawing.Point(388, 176)
        Me._lbl_general_19.Name = "_lbl_general_19"
        Me._lbl_general_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_19.Size = New System.Drawing.Size(88, 16)
        Me._lbl_general_19.TabIndex = 33
        Me._lbl_general_19.Text = "diameter"
        '
        '_lbl_general_18
        '
        Me._lbl_general_18.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_general_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_18.Location = New System.Drawing.Point(382, 145)
        Me._lbl_general_18.Name = "_lbl_general_18"
        Me._lbl_general_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_18.Size = New System.Drawing.Size(85, 16)
        Me._lbl_general_18.TabIndex = 32
        Me._lbl_general_18.Text = "Doubler plate"
        '
        '_lbl_general_12
        '
        Me._lbl_general_12.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_12.Location = New System.Drawing.Point(385, 113)
        Me._lbl_general_12.Name = "_lbl_general_12"
        Me._lbl_general_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_12.Size = New System.Drawing.Size(95, 16)
        Me._lbl_general_12.TabIndex = 30
        Me._lbl_general_12.Text = "Fy"
        Me._lbl_general_12.Visible = False
        '
        '_lbl_general_8
        '
        Me._lbl_general_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lbl_general_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_8.Location = New System.Drawing.Point(386, 254)
        Me._lbl_general_8.Name = "_lbl_general_8"
        Me._lbl_general_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_8.Size = New System.Drawing.Size(95, 16)
        Me._lbl_general_8.TabIndex = 29
        Me._lbl_general_8.Text = "Fy                (MPa)"
        Me._lbl_general_8.Visible = False
        '
        '_lbl_general_11
        '
        Me._lbl_general_11.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_11.Location = New System.Drawing.Point(386, 81)
        Me._lbl_general_11.Name = "_lbl_general_11"
        Me._lbl_general_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_11.Size = New System.Drawing.Size(95, 16)
        Me._lbl_general_11.TabIndex = 28
        Me._lbl_general_11.Text = "thickness"
        Me._lbl_general_11.Visible = False
        '
        '_lbl_general_10
        '
        Me._lbl_general_10.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_10.Location = New System.Drawing.Point(385, 62)
        Me._lbl_general_10.Name = "_lbl_general_10"
        Me._lbl_general_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_10.Size = New System.Drawing.Size(95, 16)
        Me._lbl_general_10.TabIndex = 27
        Me._lbl_general_10.Text = "diameter"
        '
        '_lbl_general_9
        '
        Me._lbl_general_9.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_general_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_9.Location = New System.Drawing.Point(383, 38)
        Me._lbl_general_9.Name = "_lbl_general_9"
        Me._lbl_general_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_9.Size = New System.Drawing.Size(188, 16)
        Me._lbl_general_9.TabIndex = 26
        Me._lbl_general_9.Text = "Supporting tubular (brace/leg)"
        '
        '_lbl_general_7
        '
        Me._lbl_general_7.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_7.Location = New System.Drawing.Point(16, 184)
        Me._lbl_general_7.Name = "_lbl_general_7"
        Me._lbl_general_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_7.Size = New System.Drawing.Size(95, 16)
        Me._lbl_general_7.TabIndex = 25
        Me._lbl_general_7.Text = "height               h"
        '
        '_lbl_general_6
        '
        Me._lbl_general_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_6.Location = New System.Drawing.Point(16, 163)
        Me._lbl_general_6.Name = "_lbl_general_6"
        Me._lbl_general_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_6.Size = New System.Drawing.Size(95, 16)
        Me._lbl_general_6.TabIndex = 24
        Me._lbl_general_6.Text = "thickness          t2"
        '
        'lbl_general_5
        '
        Me.lbl_general_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_5.Location = New System.Drawing.Point(16, 145)
        Me.lbl_general_5.Name = "lbl_general_5"
        Me.lbl_general_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_5.Size = New System.Drawing.Size(95, 16)
        Me.lbl_general_5.TabIndex = 23
        Me.lbl_general_5.Text = "diameter           d2"
        '
        '_lbl_general_4
        '
        Me._lbl_general_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_4.Location = New System.Drawing.Point(16, 123)
        Me._lbl_general_4.Name = "_lbl_general_4"
        Me._lbl_general_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_4.Size = New System.Drawing.Size(95, 16)
        Me._lbl_general_4.TabIndex = 22
        Me._lbl_general_4.Text = "thickness          t1"
        '
        'lbl_general_3
        '
        Me.lbl_general_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_3.Location = New System.Drawing.Point(16, 100)
        Me.lbl_general_3.Name = "lbl_general_3"
        Me.lbl_general_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_3.Size = New System.Drawing.Size(95, 16)
        Me.lbl_general_3.TabIndex = 21
        Me.lbl_general_3.Text = "diameter           d1"
        '
        '_lbl_general_2
        '
        Me._lbl_general_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_2.Location = New System.Drawing.Point(16, 81)
        Me._lbl_general_2.Name = "_lbl_general_2"
        Me._lbl_general_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_2.Size = New System.Drawing.Size(95, 16)
        Me._lbl_general_2.TabIndex = 20
        Me._lbl_general_2.Text = "anode length    La"
        '
        'lbl_general_1
        '
        Me.lbl_general_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_1.Location = New System.Drawing.Point(16, 58)
        Me.lbl_general_1.Name = "lbl_general_1"
        Me.lbl_general_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_1.Size = New System.Drawing.Size(95, 16)
        Me.lbl_general_1.TabIndex = 19
        Me.lbl_general_1.Text = "total length       L"
        '
        'lbl_general_0
        '
        Me.lbl_general_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_general_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_0.Location = New System.Drawing.Point(12, 36)
        Me.lbl_general_0.Name = "lbl_general_0"
        Me.lbl_general_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_0.Size = New System.Drawing.Size(71, 16)
        Me.lbl_general_0.TabIndex = 18
        Me.lbl_general_0.Text = "Anode data"
        '
        'Image3
        '
        Me.Image3.BackColor = System.Drawing.Color.White
        Me.Image3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(208, 213)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(154, 104)
        Me.Image3.TabIndex = 49
        Me.Image3.TabStop = False
        '
        'Image1
        '
        Me.Image1.BackColor = System.Drawing.Color.White
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(205, 76)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(154, 104)
        Me.Image1.TabIndex = 50
        Me.Image1.TabStop = False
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
        'tabLoading
        '
        Me.tabLoading.Controls.Add(Me.TabPagePile)
        Me.tabLoading.Controls.Add(Me.TabPageStorm)
        Me.tabLoading.Controls.Add(Me.TabPageFatigue)
        Me.tabLoading.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabLoading.Location = New System.Drawing.Point(595, 36)
        Me.tabLoading.Name = "tabLoading"
        Me.tabLoading.SelectedIndex = 2
        Me.tabLoading.Size = New System.Drawing.Size(493, 325)
        Me.tabLoading.TabIndex = 52
        '
        'TabPagePile
        '
        Me.TabPagePile.Controls.Add(Me.GroupBox1)
        Me.TabPagePile.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePile.Name = "TabPagePile"
        Me.TabPagePile.Size = New System.Drawing.Size(485, 299)
        Me.TabPagePile.TabIndex = 0
        Me.TabPagePile.Text = "Pile driving loads"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.txt_pile)
        Me.GroupBox1.Controls.Add(Me.txt_accel_4)
        Me.GroupBox1.Controls.Add(Me.txt_accel_1)
        Me.GroupBox1.Controls.Add(Me.txt_accel_0)
        Me.GroupBox1.Controls.Add(Me.txt_DAFmin)
        Me.GroupBox1.Controls.Add(Me.lbl_general_22_load)
        Me.GroupBox1.Controls.Add(Me.lbl_general_26_load)
        Me.GroupBox1.Controls.Add(Me.lbl_general_25_load)
        Me.GroupBox1.Controls.Add(Me.lbl_general_24_load)
        Me.GroupBox1.Controls.Add(Me.lbl_general_23_load)
        Me.GroupBox1.Controls.Add(Me.lbl_general_12_load)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(470, 293)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        '
        'txt_pile
        '
        Me.txt_pile.AcceptsReturn = True
        Me.txt_pile.BackColor = System.Drawing.SystemColors.Window
        Me.txt_pile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_pile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_pile.Location = New System.Drawing.Point(162, 165)
        Me.txt_pile.MaxLength = 0
        Me.txt_pile.Name = "txt_pile"
        Me.txt_pile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_pile.Size = New System.Drawing.Size(67, 20)
        Me.txt_pile.TabIndex = 3
        Me.txt_pile.Text = " "
        '
        'txt_accel_4
        '
        Me.txt_accel_4.AcceptsReturn = True
        Me.txt_accel_4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_accel_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_accel_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_accel_4.Location = New System.Drawing.Point(162, 135)
        Me.txt_accel_4.MaxLength = 0
        Me.txt_accel_4.Name = "txt_accel_4"
        Me.txt_accel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_accel_4.Size = New System.Drawing.Size(67, 20)
        Me.txt_accel_4.TabIndex = 2
        Me.txt_accel_4.Text = " "
        '
        'txt_accel_1
        '
        Me.txt_accel_1.AcceptsReturn = True
        Me.txt_accel_1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_accel_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_accel_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_accel_1.Location = New System.Drawing.Point(165, 84)
        Me.txt_accel_1.MaxLength = 0
        Me.txt_accel_1.Name = "txt_accel_1"
        Me.txt_accel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_accel_1.Size = New System.Drawing.Size(67, 20)
        Me.txt_accel_1.TabIndex = 1
        Me.txt_accel_1.Text = " "
        '
        'txt_accel_0
        '
        Me.txt_accel_0.AcceptsReturn = True
        Me.txt_accel_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_accel_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_accel_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_accel_0.Location = New System.Drawing.Point(165, 60)
        Me.txt_accel_0.MaxLength = 0
        Me.txt_accel_0.Name = "txt_accel_0"
        Me.txt_accel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_accel_0.Size = New System.Drawing.Size(67, 20)
        Me.txt_accel_0.TabIndex = 0
        Me.txt_accel_0.Text = " "
        '
        'txt_DAFmin
        '
        Me.txt_DAFmin.AcceptsReturn = True
        Me.txt_DAFmin.BackColor = System.Drawing.SystemColors.Window
        Me.txt_DAFmin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_DAFmin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_DAFmin.Location = New System.Drawing.Point(366, 90)
        Me.txt_DAFmin.MaxLength = 0
        Me.txt_DAFmin.Name = "txt_DAFmin"
        Me.txt_DAFmin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_DAFmin.Size = New System.Drawing.Size(43, 20)
        Me.txt_DAFmin.TabIndex = 4
        Me.txt_DAFmin.Text = " "
        '
        'lbl_general_22_load
        '
        Me.lbl_general_22_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_22_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_22_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_22_load.Location = New System.Drawing.Point(15, 165)
        Me.lbl_general_22_load.Name = "lbl_general_22_load"
        Me.lbl_general_22_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_22_load.Size = New System.Drawing.Size(97, 31)
        Me.lbl_general_22_load.TabIndex = 30
        Me.lbl_general_22_load.Text = "Number of blows to drive 1 pile"
        '
        'lbl_general_26_load
        '
        Me.lbl_general_26_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_26_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_26_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_26_load.Location = New System.Drawing.Point(15, 135)
        Me.lbl_general_26_load.Name = "lbl_general_26_load"
        Me.lbl_general_26_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_26_load.Size = New System.Drawing.Size(118, 20)
        Me.lbl_general_26_load.TabIndex = 29
        Me.lbl_general_26_load.Text = "Impulse duration (s)"
        '
        'lbl_general_25_load
        '
        Me.lbl_general_25_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_25_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_25_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_25_load.Location = New System.Drawing.Point(21, 24)
        Me.lbl_general_25_load.Name = "lbl_general_25_load"
        Me.lbl_general_25_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_25_load.Size = New System.Drawing.Size(208, 34)
        Me.lbl_general_25_load.TabIndex = 28
        Me.lbl_general_25_load.Text = "Equivalent acceleration  (=sum(acc^3)^.33)  See 'Help' in menu bar .   "
        '
        'lbl_general_24_load
        '
        Me.lbl_general_24_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_24_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_24_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_24_load.Location = New System.Drawing.Point(90, 87)
        Me.lbl_general_24_load.Name = "lbl_general_24_load"
        Me.lbl_general_24_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_24_load.Size = New System.Drawing.Size(78, 17)
        Me.lbl_general_24_load.TabIndex = 27
        Me.lbl_general_24_load.Text = "horizontal  (g)"
        '
        'lbl_general_23_load
        '
        Me.lbl_general_23_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_23_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_23_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_23_load.Location = New System.Drawing.Point(90, 63)
        Me.lbl_general_23_load.Name = "lbl_general_23_load"
        Me.lbl_general_23_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_23_load.Size = New System.Drawing.Size(78, 17)
        Me.lbl_general_23_load.TabIndex = 26
        Me.lbl_general_23_load.Text = "vertical     (g)"
        '
        'lbl_general_12_load
        '
        Me.lbl_general_12_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_12_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_12_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_12_load.Location = New System.Drawing.Point(273, 93)
        Me.lbl_general_12_load.Name = "lbl_general_12_load"
        Me.lbl_general_12_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_12_load.Size = New System.Drawing.Size(90, 17)
        Me.lbl_general_12_load.TabIndex = 25
        Me.lbl_general_12_load.Text = "Use min. DAF of"
        '
        'TabPageStorm
        '
        Me.TabPageStorm.Controls.Add(Me.Frame3)
        Me.TabPageStorm.Location = New System.Drawing.Point(4, 22)
        Me.TabPageStorm.Name = "TabPageStorm"
        Me.TabPageStorm.Size = New System.Drawing.Size(485, 299)
        Me.TabPageStorm.TabIndex = 1
        Me.TabPageStorm.Text = "Storm wave load"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txt_hydro_7)
        Me.Frame3.Controls.Add(Me.txt_hydro_6)
        Me.Frame3.Controls.Add(Me.txt_hydro_5)
        Me.Frame3.Controls.Add(Me.txt_hydro_4)
        Me.Frame3.Controls.Add(Me.txt_hydro_3)
        Me.Frame3.Controls.Add(Me.txt_hydro_2)
        Me.Frame3.Controls.Add(Me.txt_hydro_1)
        Me.Frame3.Controls.Add(Me.txt_hydro_0)
        Me.Frame3.Controls.Add(Me.Frame4_1_load)
        Me.Frame3.Controls.Add(Me.Label2_0_load)
        Me.Frame3.Controls.Add(Me.Label1_load)
        Me.Frame3.Controls.Add(Me.lbl_general_10_load)
        Me.Frame3.Controls.Add(Me.lbl_general_9_load)
        Me.Frame3.Controls.Add(Me.lbl_general_8_load)
        Me.Frame3.Controls.Add(Me.lbl_general_3_load)
        Me.Frame3.Controls.Add(Me.lbl_general_2_load)
        Me.Frame3.Controls.Add(Me.lbl_general_1_load)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(13, 3)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(469, 293)
        Me.Frame3.TabIndex = 31
        Me.Frame3.TabStop = False
        '
        'txt_hydro_7
        '
        Me.txt_hydro_7.AcceptsReturn = True
        Me.txt_hydro_7.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hydro_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_7.Location = New System.Drawing.Point(129, 189)
        Me.txt_hydro_7.MaxLength = 0
        Me.txt_hydro_7.Name = "txt_hydro_7"
        Me.txt_hydro_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_7.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_7.TabIndex = 12
        Me.txt_hydro_7.Text = " "
        '
        'txt_hydro_6
        '
        Me.txt_hydro_6.AcceptsReturn = True
        Me.txt_hydro_6.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hydro_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_6.Location = New System.Drawing.Point(129, 153)
        Me.txt_hydro_6.MaxLength = 0
        Me.txt_hydro_6.Name = "txt_hydro_6"
        Me.txt_hydro_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_6.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_6.TabIndex = 11
        Me.txt_hydro_6.Text = " "
        '
        'txt_hydro_5
        '
        Me.txt_hydro_5.AcceptsReturn = True
        Me.txt_hydro_5.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hydro_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_5.Location = New System.Drawing.Point(129, 132)
        Me.txt_hydro_5.MaxLength = 0
        Me.txt_hydro_5.Name = "txt_hydro_5"
        Me.txt_hydro_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_5.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_5.TabIndex = 10
        Me.txt_hydro_5.Text = " "
        '
        'txt_hydro_4
        '
        Me.txt_hydro_4.AcceptsReturn = True
        Me.txt_hydro_4.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hydro_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_4.Location = New System.Drawing.Point(129, 111)
        Me.txt_hydro_4.MaxLength = 0
        Me.txt_hydro_4.Name = "txt_hydro_4"
        Me.txt_hydro_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_4.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_4.TabIndex = 9
        Me.txt_hydro_4.Text = " "
        '
        'txt_hydro_3
        '
        Me.txt_hydro_3.AcceptsReturn = True
        Me.txt_hydro_3.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hydro_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_3.Location = New System.Drawing.Point(129, 87)
        Me.txt_hydro_3.MaxLength = 0
        Me.txt_hydro_3.Name = "txt_hydro_3"
        Me.txt_hydro_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_3.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_3.TabIndex = 8
        Me.txt_hydro_3.Text = " "
        '
        'txt_hydro_2
        '
        Me.txt_hydro_2.AcceptsReturn = True
        Me.txt_hydro_2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hydro_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_2.Location = New System.Drawing.Point(129, 66)
        Me.txt_hydro_2.MaxLength = 0
        Me.txt_hydro_2.Name = "txt_hydro_2"
        Me.txt_hydro_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_2.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_2.TabIndex = 7
        Me.txt_hydro_2.Text = " "
        '
        'txt_hydro_1
        '
        Me.txt_hydro_1.AcceptsReturn = True
        Me.txt_hydro_1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hydro_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_1.Location = New System.Drawing.Point(129, 45)
        Me.txt_hydro_1.MaxLength = 0
        Me.txt_hydro_1.Name = "txt_hydro_1"
        Me.txt_hydro_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_1.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_1.TabIndex = 6
        Me.txt_hydro_1.Text = " "
        '
        'txt_hydro_0
        '
        Me.txt_hydro_0.AcceptsReturn = True
        Me.txt_hydro_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hydro_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_0.Location = New System.Drawing.Point(129, 24)
        Me.txt_hydro_0.MaxLength = 0
        Me.txt_hydro_0.Name = "txt_hydro_0"
        Me.txt_hydro_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_0.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_0.TabIndex = 5
        Me.txt_hydro_0.Text = " "
        '
        'Frame4_1_load
        '
        Me.Frame4_1_load.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4_1_load.Controls.Add(Me.txt_allow_SF)
        Me.Frame4_1_load.Controls.Add(Me.txt_chord_A)
        Me.Frame4_1_load.Controls.Add(Me.Label4_load)
        Me.Frame4_1_load.Controls.Add(Me.Label5_load)
        Me.Frame4_1_load.Controls.Add(Me.Label10_load)
        Me.Frame4_1_load.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4_1_load.Location = New System.Drawing.Point(252, 24)
        Me.Frame4_1_load.Name = "Frame4_1_load"
        Me.Frame4_1_load.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4_1_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4_1_load.Size = New System.Drawing.Size(175, 149)
        Me.Frame4_1_load.TabIndex = 32
        Me.Frame4_1_load.TabStop = False
        Me.Frame4_1_load.Text = " Punching shear check"
        Me.Frame4_1_load.Visible = False
        '
        'txt_allow_SF
        '
        Me.txt_allow_SF.AcceptsReturn = True
        Me.txt_allow_SF.BackColor = System.Drawing.SystemColors.Window
        Me.txt_allow_SF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_allow_SF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_allow_SF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_allow_SF.Location = New System.Drawing.Point(117, 54)
        Me.txt_allow_SF.MaxLength = 0
        Me.txt_allow_SF.Name = "txt_allow_SF"
        Me.txt_allow_SF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_allow_SF.Size = New System.Drawing.Size(49, 20)
        Me.txt_allow_SF.TabIndex = 34
        Me.txt_allow_SF.Text = " "
        '
        'txt_chord_A
        '
        Me.txt_chord_A.AcceptsReturn = True
        Me.txt_chord_A.BackColor = System.Drawing.SystemColors.Window
        Me.txt_chord_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_chord_A.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_chord_A.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_chord_A.Location = New System.Drawing.Point(117, 97)
        Me.txt_chord_A.MaxLength = 0
        Me.txt_chord_A.Name = "txt_chord_A"
        Me.txt_chord_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_chord_A.Size = New System.Drawing.Size(49, 20)
        Me.txt_chord_A.TabIndex = 33
        Me.txt_chord_A.Text = " "
        '
        'Label4_load
        '
        Me.Label4_load.BackColor = System.Drawing.SystemColors.Control
        Me.Label4_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4_load.Location = New System.Drawing.Point(6, 18)
        Me.Label4_load.Name = "Label4_load"
        Me.Label4_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4_load.Size = New System.Drawing.Size(130, 16)
        Me.Label4_load.TabIndex = 37
        Me.Label4_load.Text = "API RP2A - WSD 20th Ed."
        '
        'Label5_load
        '
        Me.Label5_load.BackColor = System.Drawing.SystemColors.Control
        Me.Label5_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5_load.Location = New System.Drawing.Point(9, 48)
        Me.Label5_load.Name = "Label5_load"
        Me.Label5_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5_load.Size = New System.Drawing.Size(102, 33)
        Me.Label5_load.TabIndex = 36
        Me.Label5_load.Text = "Allowable stress factor (ASF)"
        '
        'Label10_load
        '
        Me.Label10_load.BackColor = System.Drawing.SystemColors.Control
        Me.Label10_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10_load.Location = New System.Drawing.Point(9, 92)
        Me.Label10_load.Name = "Label10_load"
        Me.Label10_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10_load.Size = New System.Drawing.Size(97, 31)
        Me.Label10_load.TabIndex = 35
        Me.Label10_load.Text = "Chord utilisation factor A (incl. ASF)"
        '
        'Label2_0_load
        '
        Me.Label2_0_load.BackColor = System.Drawing.SystemColors.Control
        Me.Label2_0_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2_0_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2_0_load.Location = New System.Drawing.Point(12, 132)
        Me.Label2_0_load.Name = "Label2_0_load"
        Me.Label2_0_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2_0_load.Size = New System.Drawing.Size(82, 16)
        Me.Label2_0_load.TabIndex = 45
        Me.Label2_0_load.Text = "Cm for anode"
        '
        'Label1_load
        '
        Me.Label1_load.BackColor = System.Drawing.SystemColors.Control
        Me.Label1_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1_load.Location = New System.Drawing.Point(12, 156)
        Me.Label1_load.Name = "Label1_load"
        Me.Label1_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1_load.Size = New System.Drawing.Size(122, 17)
        Me.Label1_load.TabIndex = 44
        Me.Label1_load.Text = "Current velocity  (m/s)"
        '
        'lbl_general_10_load
        '
        Me.lbl_general_10_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_10_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_10_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_10_load.Location = New System.Drawing.Point(12, 69)
        Me.lbl_general_10_load.Name = "lbl_general_10_load"
        Me.lbl_general_10_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_10_load.Size = New System.Drawing.Size(115, 16)
        Me.lbl_general_10_load.TabIndex = 43
        Me.lbl_general_10_load.Text = "Still water depth    (m)"
        '
        'lbl_general_9_load
        '
        Me.lbl_general_9_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_9_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_9_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_9_load.Location = New System.Drawing.Point(12, 180)
        Me.lbl_general_9_load.Name = "lbl_general_9_load"
        Me.lbl_general_9_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_9_load.Size = New System.Drawing.Size(113, 28)
        Me.lbl_general_9_load.TabIndex = 42
        Me.lbl_general_9_load.Text = "Marine growth thickness          (mm)"
        '
        'lbl_general_8_load
        '
        Me.lbl_general_8_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_8_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_8_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_8_load.Location = New System.Drawing.Point(12, 114)
        Me.lbl_general_8_load.Name = "lbl_general_8_load"
        Me.lbl_general_8_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_8_load.Size = New System.Drawing.Size(101, 16)
        Me.lbl_general_8_load.TabIndex = 41
        Me.lbl_general_8_load.Text = "Cd for anode"
        '
        'lbl_general_3_load
        '
        Me.lbl_general_3_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_3_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_3_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_3_load.Location = New System.Drawing.Point(12, 90)
        Me.lbl_general_3_load.Name = "lbl_general_3_load"
        Me.lbl_general_3_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_3_load.Size = New System.Drawing.Size(113, 17)
        Me.lbl_general_3_load.TabIndex = 40
        Me.lbl_general_3_load.Text = "Mudline to anode (m)  "
        '
        'lbl_general_2_load
        '
        Me.lbl_general_2_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_2_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_2_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_2_load.Location = New System.Drawing.Point(12, 48)
        Me.lbl_general_2_load.Name = "lbl_general_2_load"
        Me.lbl_general_2_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_2_load.Size = New System.Drawing.Size(113, 17)
        Me.lbl_general_2_load.TabIndex = 39
        Me.lbl_general_2_load.Text = "Wave period         (s)"
        '
        'lbl_general_1_load
        '
        Me.lbl_general_1_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_1_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_1_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_1_load.Location = New System.Drawing.Point(12, 27)
        Me.lbl_general_1_load.Name = "lbl_general_1_load"
        Me.lbl_general_1_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_1_load.Size = New System.Drawing.Size(113, 16)
        Me.lbl_general_1_load.TabIndex = 38
        Me.lbl_general_1_load.Text = "Wave height        (m)"
        '
        'TabPageFatigue
        '
        Me.TabPageFatigue.Controls.Add(Me._Frame5_0)
        Me.TabPageFatigue.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFatigue.Name = "TabPageFatigue"
        Me.TabPageFatigue.Size = New System.Drawing.Size(485, 299)
        Me.TabPageFatigue.TabIndex = 2
        Me.TabPageFatigue.Text = "Fatigue waves data"
        '
        '_Frame5_0
        '
        Me._Frame5_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame5_0.Controls.Add(Me.grid_fatigue)
        Me._Frame5_0.Controls.Add(Me.txt_hydro_8)
        Me._Frame5_0.Controls.Add(Me.txt_hydro_9)
        Me._Frame5_0.Controls.Add(Me.txt_hydro_10)
        Me._Frame5_0.Controls.Add(Me.cmd_load_save)
        Me._Frame5_0.Controls.Add(Me.cmd_load_restore)
        Me._Frame5_0.Controls.Add(Me.txt_hydro_11)
        Me._Frame5_0.Controls.Add(Me.txt_hydro_12)
        Me._Frame5_0.Controls.Add(Me.cmd_clear_fatigue)
        Me._Frame5_0.Controls.Add(Me.cmd_fat_wave_enter)
        Me._Frame5_0.Controls.Add(Me.Label12_load)
        Me._Frame5_0.Controls.Add(Me.lbl_general_4_load)
        Me._Frame5_0.Controls.Add(Me.Label2_1_load)
        Me._Frame5_0.Controls.Add(Me.lbl_general_6_load)
        Me._Frame5_0.Controls.Add(Me.lbl_general_5_load)
        Me._Frame5_0.Controls.Add(Me.lbl_general_0_load)
        Me._Frame5_0.Controls.Add(Me._lbl_general_11_load)
        Me._Frame5_0.Controls.Add(Me.Label9_load)
        Me._Frame5_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame5_0.Location = New System.Drawing.Point(13, 3)
        Me._Frame5_0.Name = "_Frame5_0"
        Me._Frame5_0.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame5_0.Size = New System.Drawing.Size(469, 289)
        Me._Frame5_0.TabIndex = 46
        Me._Frame5_0.TabStop = False
        '
        'grid_fatigue
        '
        Me.grid_fatigue.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_fatigue.Location = New System.Drawing.Point(227, 27)
        Me.grid_fatigue.Name = "grid_fatigue"
        Me.grid_fatigue.Size = New System.Drawing.Size(226, 124)
        Me.grid_fatigue.TabIndex = 65
        '
        'txt_hydro_8
        '
        Me.txt_hydro_8.AcceptsReturn = True
        Me.txt_hydro_8.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_8.Location = New System.Drawing.Point(127, 33)
        Me.txt_hydro_8.MaxLength = 0
        Me.txt_hydro_8.Name = "txt_hydro_8"
        Me.txt_hydro_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_8.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_8.TabIndex = 13
        Me.txt_hydro_8.Text = " "
        '
        'txt_hydro_9
        '
        Me.txt_hydro_9.AcceptsReturn = True
        Me.txt_hydro_9.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_9.Location = New System.Drawing.Point(127, 78)
        Me.txt_hydro_9.MaxLength = 0
        Me.txt_hydro_9.Name = "txt_hydro_9"
        Me.txt_hydro_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_9.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_9.TabIndex = 15
        Me.txt_hydro_9.Text = " "
        '
        'txt_hydro_10
        '
        Me.txt_hydro_10.AcceptsReturn = True
        Me.txt_hydro_10.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_10.Location = New System.Drawing.Point(127, 99)
        Me.txt_hydro_10.MaxLength = 0
        Me.txt_hydro_10.Name = "txt_hydro_10"
        Me.txt_hydro_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_10.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_10.TabIndex = 16
        Me.txt_hydro_10.Text = " "
        '
        'cmd_load_save
        '
        Me.cmd_load_save.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_load_save.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_load_save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_load_save.Location = New System.Drawing.Point(341, 248)
        Me.cmd_load_save.Name = "cmd_load_save"
        Me.cmd_load_save.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_load_save.Size = New System.Drawing.Size(43, 23)
        Me.cmd_load_save.TabIndex = 50
        Me.cmd_load_save.Text = "Save"
        Me.cmd_load_save.UseVisualStyleBackColor = True
        '
        'cmd_load_restore
        '
        Me.cmd_load_restore.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_load_restore.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_load_restore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_load_restore.Location = New System.Drawing.Point(389, 248)
        Me.cmd_load_restore.Name = "cmd_load_restore"
        Me.cmd_load_restore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_load_restore.Size = New System.Drawing.Size(65, 23)
        Me.cmd_load_restore.TabIndex = 49
        Me.cmd_load_restore.Text = "Restore"
        Me.cmd_load_restore.UseVisualStyleBackColor = True
        '
        'txt_hydro_11
        '
        Me.txt_hydro_11.AcceptsReturn = True
        Me.txt_hydro_11.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_11.Location = New System.Drawing.Point(127, 54)
        Me.txt_hydro_11.MaxLength = 0
        Me.txt_hydro_11.Name = "txt_hydro_11"
        Me.txt_hydro_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_11.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_11.TabIndex = 14
        Me.txt_hydro_11.Text = " "
        '
        'txt_hydro_12
        '
        Me.txt_hydro_12.AcceptsReturn = True
        Me.txt_hydro_12.BackColor = System.Drawing.SystemColors.Window
        Me.txt_hydro_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_hydro_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_hydro_12.Location = New System.Drawing.Point(127, 140)
        Me.txt_hydro_12.MaxLength = 0
        Me.txt_hydro_12.Name = "txt_hydro_12"
        Me.txt_hydro_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hydro_12.Size = New System.Drawing.Size(67, 20)
        Me.txt_hydro_12.TabIndex = 17
        Me.txt_hydro_12.Text = " "
        '
        'cmd_clear_fatigue
        '
        Me.cmd_clear_fatigue.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_clear_fatigue.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_clear_fatigue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_clear_fatigue.Location = New System.Drawing.Point(227, 159)
        Me.cmd_clear_fatigue.Name = "cmd_clear_fatigue"
        Me.cmd_clear_fatigue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_clear_fatigue.Size = New System.Drawing.Size(79, 23)
        Me.cmd_clear_fatigue.TabIndex = 48
        Me.cmd_clear_fatigue.Text = "Clear table"
        Me.cmd_clear_fatigue.UseVisualStyleBackColor = True
        '
        'cmd_fat_wave_enter
        '
        Me.cmd_fat_wave_enter.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_fat_wave_enter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_fat_wave_enter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_fat_wave_enter.Location = New System.Drawing.Point(339, 193)
        Me.cmd_fat_wave_enter.Name = "cmd_fat_wave_enter"
        Me.cmd_fat_wave_enter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_fat_wave_enter.Size = New System.Drawing.Size(114, 23)
        Me.cmd_fat_wave_enter.TabIndex = 47
        Me.cmd_fat_wave_enter.Text = "Enter waves"
        Me.cmd_fat_wave_enter.UseVisualStyleBackColor = True
        '
        'Label12_load
        '
        Me.Label12_load.BackColor = System.Drawing.SystemColors.Control
        Me.Label12_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12_load.Location = New System.Drawing.Point(6, 193)
        Me.Label12_load.Name = "Label12_load"
        Me.Label12_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12_load.Size = New System.Drawing.Size(177, 96)
        Me.Label12_load.TabIndex = 61
        Me.Label12_load.Text = "Damage will be calculated using the wave occurence data. Ensure that the applied " & _
            "waves are representative of the total number that will produce out of plane load" & _
            "ing on the anode."
        '
        'lbl_general_4_load
        '
        Me.lbl_general_4_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_4_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_4_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_4_load.Location = New System.Drawing.Point(11, 138)
        Me.lbl_general_4_load.Name = "lbl_general_4_load"
        Me.lbl_general_4_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_4_load.Size = New System.Drawing.Size(109, 28)
        Me.lbl_general_4_load.TabIndex = 60
        Me.lbl_general_4_load.Text = "Marine growth thickness    (mm)"
        '
        'Label2_1_load
        '
        Me.Label2_1_load.BackColor = System.Drawing.SystemColors.Control
        Me.Label2_1_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2_1_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2_1_load.Location = New System.Drawing.Point(10, 102)
        Me.Label2_1_load.Name = "Label2_1_load"
        Me.Label2_1_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2_1_load.Size = New System.Drawing.Size(100, 16)
        Me.Label2_1_load.TabIndex = 59
        Me.Label2_1_load.Text = "Cm"
        '
        'lbl_general_6_load
        '
        Me.lbl_general_6_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_6_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_6_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_6_load.Location = New System.Drawing.Point(10, 33)
        Me.lbl_general_6_load.Name = "lbl_general_6_load"
        Me.lbl_general_6_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_6_load.Size = New System.Drawing.Size(121, 18)
        Me.lbl_general_6_load.TabIndex = 58
        Me.lbl_general_6_load.Text = "Still water depth    (m)"
        '
        'lbl_general_5_load
        '
        Me.lbl_general_5_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_5_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_5_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_5_load.Location = New System.Drawing.Point(10, 81)
        Me.lbl_general_5_load.Name = "lbl_general_5_load"
        Me.lbl_general_5_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_5_load.Size = New System.Drawing.Size(103, 16)
        Me.lbl_general_5_load.TabIndex = 57
        Me.lbl_general_5_load.Text = "Cd"
        '
        'lbl_general_0_load
        '
        Me.lbl_general_0_load.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_general_0_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general_0_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_general_0_load.Location = New System.Drawing.Point(10, 54)
        Me.lbl_general_0_load.Name = "lbl_general_0_load"
        Me.lbl_general_0_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_general_0_load.Size = New System.Drawing.Size(121, 20)
        Me.lbl_general_0_load.TabIndex = 56
        Me.lbl_general_0_load.Text = "Mudline to anode (m)  "
        '
        '_lbl_general_11_load
        '
        Me._lbl_general_11_load.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_general_11_load.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_general_11_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_general_11_load.Location = New System.Drawing.Point(215, 193)
        Me._lbl_general_11_load.Name = "_lbl_general_11_load"
        Me._lbl_general_11_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_general_11_load.Size = New System.Drawing.Size(103, 89)
        Me._lbl_general_11_load.TabIndex = 55
        Me._lbl_general_11_load.Text = "Type wave data into the table then press 'enter waves'.   Alternatively, restore " & _
            "a wave load data file."
        '
        'Label9_load
        '
        Me.Label9_load.BackColor = System.Drawing.SystemColors.Control
        Me.Label9_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9_load.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9_load.Location = New System.Drawing.Point(341, 230)
        Me.Label9_load.Name = "Label9_load"
        Me.Label9_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9_load.Size = New System.Drawing.Size(100, 13)
        Me.Label9_load.TabIndex = 51
        Me.Label9_load.Text = "Wave data file.."
        '
        'imgDefnHidden
        '
        Me.imgDefnHidden.Image = CType(resources.GetObject("imgDefnHidden.Image"), System.Drawing.Image)
        Me.imgDefnHidden.Location = New System.Drawing.Point(426, 246)
        Me.imgDefnHidden.Name = "imgDefnHidden"
        Me.imgDefnHidden.Size = New System.Drawing.Size(154, 71)
        Me.imgDefnHidden.TabIndex = 53
        Me.imgDefnHidden.TabStop = False
        Me.imgDefnHidden.Visible = False
        '
        'lbl_error_L
        '
        Me.lbl_error_L.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_error_L.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_error_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_error_L.ForeColor = System.Drawing.Color.White
        Me.lbl_error_L.Location = New System.Drawing.Point(884, 377)
        Me.lbl_error_L.Name = "lbl_error_L"
        Me.lbl_error_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_error_L.Size = New System.Drawing.Size(172, 37)
        Me.lbl_error_L.TabIndex = 54
        Me.lbl_error_L.Text = " "
        Me.lbl_error_L.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lblLine1)
        Me.GroupBox2.Controls.Add(Me.lst_results)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_17)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_16)
        Me.GroupBox2.Controls.Add(Me.lbl_results_17)
        Me.GroupBox2.Controls.Add(Me.lbl_results_16)
        Me.GroupBox2.Controls.Add(Me.lbl_results_15)
        Me.GroupBox2.Controls.Add(Me.lbl_results_14)
        Me.GroupBox2.Controls.Add(Me.lbl_results_13)
        Me.GroupBox2.Controls.Add(Me.lbl_results_12)
        Me.GroupBox2.Controls.Add(Me.lbl_results_11)
        Me.GroupBox2.Controls.Add(Me.lbl_results_10)
        Me.GroupBox2.Controls.Add(Me.lbl_results_9)
        Me.GroupBox2.Controls.Add(Me.lbl_results_8)
        Me.GroupBox2.Controls.Add(Me.lbl_results_7)
        Me.GroupBox2.Controls.Add(Me.lbl_results_6)
        Me.GroupBox2.Controls.Add(Me.lbl_results_5)
        Me.GroupBox2.Controls.Add(Me.lbl_results_4)
        Me.GroupBox2.Controls.Add(Me.lbl_results_3)
        Me.GroupBox2.Controls.Add(Me.lbl_results_2)
        Me.GroupBox2.Controls.Add(Me.lbl_results_1)
        Me.GroupBox2.Controls.Add(Me.lbl_results_0)
        Me.GroupBox2.Controls.Add(Me.lbl_lst_results)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_15)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_14)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_13)
        Me.GroupBox2.Controls.Add(Me.lbl_pass_fail_1)
        Me.GroupBox2.Controls.Add(Me.lbl_pass_fail_0)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_12)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_11)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_10)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_9)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_8)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_7)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_6)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_5)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_4)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_3)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_2)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_1)
        Me.GroupBox2.Controls.Add(Me.lbl_gen_0)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 435)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1090, 168)
        Me.GroupBox2.TabIndex = 109
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Results"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label3.Location = New System.Drawing.Point(447, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(2, 131)
        Me.Label3.TabIndex = 150
        '
        'lblLine1
        '
        Me.lblLine1.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.lblLine1.Location = New System.Drawing.Point(228, 28)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.Size = New System.Drawing.Size(2, 131)
        Me.lblLine1.TabIndex = 149
        '
        'lst_results
        '
        Me.lst_results.BackColor = System.Drawing.SystemColors.Window
        Me.lst_results.Cursor = System.Windows.Forms.Cursors.Default
        Me.lst_results.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lst_results.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lst_results.Location = New System.Drawing.Point(675, 75)
        Me.lst_results.Name = "lst_results"
        Me.lst_results.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lst_results.Size = New System.Drawing.Size(406, 82)
        Me.lst_results.TabIndex = 127
        Me.lst_results.Visible = False
        '
        'lbl_gen_17
        '
        Me.lbl_gen_17.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_17.Location = New System.Drawing.Point(236, 143)
        Me.lbl_gen_17.Name = "lbl_gen_17"
        Me.lbl_gen_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_17.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_17.TabIndex = 148
        Me.lbl_gen_17.Text = " "
        '
        'lbl_gen_16
        '
        Me.lbl_gen_16.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_16.Location = New System.Drawing.Point(236, 125)
        Me.lbl_gen_16.Name = "lbl_gen_16"
        Me.lbl_gen_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_16.Size = New System.Drawing.Size(121, 14)
        Me.lbl_gen_16.TabIndex = 147
        Me.lbl_gen_16.Text = " "
        '
        'lbl_results_17
        '
        Me.lbl_results_17.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_17.Location = New System.Drawing.Point(344, 143)
        Me.lbl_results_17.Name = "lbl_results_17"
        Me.lbl_results_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_17.Size = New System.Drawing.Size(46, 14)
        Me.lbl_results_17.TabIndex = 146
        Me.lbl_results_17.Text = " "
        '
        'lbl_results_16
        '
        Me.lbl_results_16.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_16.Location = New System.Drawing.Point(359, 125)
        Me.lbl_results_16.Name = "lbl_results_16"
        Me.lbl_results_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_16.Size = New System.Drawing.Size(46, 14)
        Me.lbl_results_16.TabIndex = 145
        Me.lbl_results_16.Text = " "
        '
        'lbl_results_15
        '
        Me.lbl_results_15.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_15.Location = New System.Drawing.Point(568, 143)
        Me.lbl_results_15.Name = "lbl_results_15"
        Me.lbl_results_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_15.Size = New System.Drawing.Size(46, 14)
        Me.lbl_results_15.TabIndex = 144
        Me.lbl_results_15.Text = " "
        '
        'lbl_results_14
        '
        Me.lbl_results_14.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_14.Location = New System.Drawing.Point(568, 125)
        Me.lbl_results_14.Name = "lbl_results_14"
        Me.lbl_results_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_14.Size = New System.Drawing.Size(46, 14)
        Me.lbl_results_14.TabIndex = 143
        Me.lbl_results_14.Text = " "
        '
        'lbl_results_13
        '
        Me.lbl_results_13.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_13.Location = New System.Drawing.Point(568, 88)
        Me.lbl_results_13.Name = "lbl_results_13"
        Me.lbl_results_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_13.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_13.TabIndex = 142
        Me.lbl_results_13.Text = " "
        '
        'lbl_results_12
        '
        Me.lbl_results_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_12.Location = New System.Drawing.Point(568, 70)
        Me.lbl_results_12.Name = "lbl_results_12"
        Me.lbl_results_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_12.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_12.TabIndex = 141
        Me.lbl_results_12.Text = " "
        '
        'lbl_results_11
        '
        Me.lbl_results_11.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_11.Location = New System.Drawing.Point(568, 52)
        Me.lbl_results_11.Name = "lbl_results_11"
        Me.lbl_results_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_11.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_11.TabIndex = 140
        Me.lbl_results_11.Text = " "
        '
        'lbl_results_10
        '
        Me.lbl_results_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_10.Location = New System.Drawing.Point(344, 107)
        Me.lbl_results_10.Name = "lbl_results_10"
        Me.lbl_results_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_10.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_10.TabIndex = 139
        Me.lbl_results_10.Text = " "
        '
        'lbl_results_9
        '
        Me.lbl_results_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_9.Location = New System.Drawing.Point(344, 89)
        Me.lbl_results_9.Name = "lbl_results_9"
        Me.lbl_results_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_9.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_9.TabIndex = 138
        Me.lbl_results_9.Text = " "
        '
        'lbl_results_8
        '
        Me.lbl_results_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_8.Location = New System.Drawing.Point(344, 71)
        Me.lbl_results_8.Name = "lbl_results_8"
        Me.lbl_results_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_8.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_8.TabIndex = 137
        Me.lbl_results_8.Text = " "
        '
        'lbl_results_7
        '
        Me.lbl_results_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_7.Location = New System.Drawing.Point(344, 53)
        Me.lbl_results_7.Name = "lbl_results_7"
        Me.lbl_results_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_7.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_7.TabIndex = 136
        Me.lbl_results_7.Text = " "
        '
        'lbl_results_6
        '
        Me.lbl_results_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_6.Location = New System.Drawing.Point(130, 146)
        Me.lbl_results_6.Name = "lbl_results_6"
        Me.lbl_results_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_6.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_6.TabIndex = 135
        Me.lbl_results_6.Text = " "
        '
        'lbl_results_5
        '
        Me.lbl_results_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_5.Location = New System.Drawing.Point(130, 125)
        Me.lbl_results_5.Name = "lbl_results_5"
        Me.lbl_results_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_5.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_5.TabIndex = 134
        Me.lbl_results_5.Text = " "
        '
        'lbl_results_4
        '
        Me.lbl_results_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_4.Location = New System.Drawing.Point(130, 107)
        Me.lbl_results_4.Name = "lbl_results_4"
        Me.lbl_results_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_4.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_4.TabIndex = 133
        Me.lbl_results_4.Text = " "
        '
        'lbl_results_3
        '
        Me.lbl_results_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_3.Location = New System.Drawing.Point(130, 89)
        Me.lbl_results_3.Name = "lbl_results_3"
        Me.lbl_results_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_3.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_3.TabIndex = 132
        Me.lbl_results_3.Text = " "
        '
        'lbl_results_2
        '
        Me.lbl_results_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_2.Location = New System.Drawing.Point(130, 71)
        Me.lbl_results_2.Name = "lbl_results_2"
        Me.lbl_results_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_2.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_2.TabIndex = 131
        Me.lbl_results_2.Text = " "
        '
        'lbl_results_1
        '
        Me.lbl_results_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_1.Location = New System.Drawing.Point(130, 53)
        Me.lbl_results_1.Name = "lbl_results_1"
        Me.lbl_results_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_1.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_1.TabIndex = 130
        Me.lbl_results_1.Text = " "
        '
        'lbl_results_0
        '
        Me.lbl_results_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_results_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_results_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_results_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_results_0.Location = New System.Drawing.Point(130, 35)
        Me.lbl_results_0.Name = "lbl_results_0"
        Me.lbl_results_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_results_0.Size = New System.Drawing.Size(87, 14)
        Me.lbl_results_0.TabIndex = 129
        Me.lbl_results_0.Text = " "
        '
        'lbl_lst_results
        '
        Me.lbl_lst_results.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_lst_results.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_lst_results.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_lst_results.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lst_results.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_lst_results.Location = New System.Drawing.Point(675, 45)
        Me.lbl_lst_results.Name = "lbl_lst_results"
        Me.lbl_lst_results.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_lst_results.Size = New System.Drawing.Size(406, 31)
        Me.lbl_lst_results.TabIndex = 128
        Me.lbl_lst_results.Text = "Label2"
        Me.lbl_lst_results.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_lst_results.Visible = False
        '
        'lbl_gen_15
        '
        Me.lbl_gen_15.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_15.Location = New System.Drawing.Point(460, 143)
        Me.lbl_gen_15.Name = "lbl_gen_15"
        Me.lbl_gen_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_15.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_15.TabIndex = 126
        Me.lbl_gen_15.Text = " "
        '
        'lbl_gen_14
        '
        Me.lbl_gen_14.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_14.Location = New System.Drawing.Point(460, 125)
        Me.lbl_gen_14.Name = "lbl_gen_14"
        Me.lbl_gen_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_14.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_14.TabIndex = 125
        Me.lbl_gen_14.Text = " "
        '
        'lbl_gen_13
        '
        Me.lbl_gen_13.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_13.Location = New System.Drawing.Point(460, 88)
        Me.lbl_gen_13.Name = "lbl_gen_13"
        Me.lbl_gen_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_13.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_13.TabIndex = 124
        Me.lbl_gen_13.Text = " "
        '
        'lbl_pass_fail_1
        '
        Me.lbl_pass_fail_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_pass_fail_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_pass_fail_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_pass_fail_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pass_fail_1.ForeColor = System.Drawing.Color.White
        Me.lbl_pass_fail_1.Location = New System.Drawing.Point(619, 142)
        Me.lbl_pass_fail_1.Name = "lbl_pass_fail_1"
        Me.lbl_pass_fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_pass_fail_1.Size = New System.Drawing.Size(16, 16)
        Me.lbl_pass_fail_1.TabIndex = 123
        Me.lbl_pass_fail_1.Text = " "
        Me.lbl_pass_fail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_pass_fail_1.Visible = False
        '
        'lbl_pass_fail_0
        '
        Me.lbl_pass_fail_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_pass_fail_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_pass_fail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_pass_fail_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pass_fail_0.ForeColor = System.Drawing.Color.White
        Me.lbl_pass_fail_0.Location = New System.Drawing.Point(619, 124)
        Me.lbl_pass_fail_0.Name = "lbl_pass_fail_0"
        Me.lbl_pass_fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_pass_fail_0.Size = New System.Drawing.Size(16, 16)
        Me.lbl_pass_fail_0.TabIndex = 122
        Me.lbl_pass_fail_0.Text = " "
        Me.lbl_pass_fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_pass_fail_0.Visible = False
        '
        'lbl_gen_12
        '
        Me.lbl_gen_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_12.Location = New System.Drawing.Point(460, 70)
        Me.lbl_gen_12.Name = "lbl_gen_12"
        Me.lbl_gen_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_12.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_12.TabIndex = 121
        Me.lbl_gen_12.Text = " "
        '
        'lbl_gen_11
        '
        Me.lbl_gen_11.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_11.Location = New System.Drawing.Point(460, 52)
        Me.lbl_gen_11.Name = "lbl_gen_11"
        Me.lbl_gen_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_11.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_11.TabIndex = 120
        Me.lbl_gen_11.Text = " "
        '
        'lbl_gen_10
        '
        Me.lbl_gen_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_10.Location = New System.Drawing.Point(236, 107)
        Me.lbl_gen_10.Name = "lbl_gen_10"
        Me.lbl_gen_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_10.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_10.TabIndex = 119
        Me.lbl_gen_10.Text = " "
        '
        'lbl_gen_9
        '
        Me.lbl_gen_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_9.Location = New System.Drawing.Point(236, 89)
        Me.lbl_gen_9.Name = "lbl_gen_9"
        Me.lbl_gen_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_9.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_9.TabIndex = 118
        Me.lbl_gen_9.Text = " "
        '
        'lbl_gen_8
        '
        Me.lbl_gen_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_8.Location = New System.Drawing.Point(236, 71)
        Me.lbl_gen_8.Name = "lbl_gen_8"
        Me.lbl_gen_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_8.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_8.TabIndex = 117
        Me.lbl_gen_8.Text = " "
        '
        'lbl_gen_7
        '
        Me.lbl_gen_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_7.Location = New System.Drawing.Point(236, 53)
        Me.lbl_gen_7.Name = "lbl_gen_7"
        Me.lbl_gen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_7.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_7.TabIndex = 116
        Me.lbl_gen_7.Text = " "
        '
        'lbl_gen_6
        '
        Me.lbl_gen_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_6.Location = New System.Drawing.Point(22, 146)
        Me.lbl_gen_6.Name = "lbl_gen_6"
        Me.lbl_gen_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_6.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_6.TabIndex = 115
        Me.lbl_gen_6.Text = " "
        '
        'lbl_gen_5
        '
        Me.lbl_gen_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_5.Location = New System.Drawing.Point(22, 125)
        Me.lbl_gen_5.Name = "lbl_gen_5"
        Me.lbl_gen_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_5.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_5.TabIndex = 114
        Me.lbl_gen_5.Text = " "
        '
        'lbl_gen_4
        '
        Me.lbl_gen_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_4.Location = New System.Drawing.Point(22, 107)
        Me.lbl_gen_4.Name = "lbl_gen_4"
        Me.lbl_gen_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_4.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_4.TabIndex = 113
        Me.lbl_gen_4.Text = " "
        '
        'lbl_gen_3
        '
        Me.lbl_gen_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_3.Location = New System.Drawing.Point(22, 89)
        Me.lbl_gen_3.Name = "lbl_gen_3"
        Me.lbl_gen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_3.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_3.TabIndex = 112
        Me.lbl_gen_3.Text = " "
        '
        'lbl_gen_2
        '
        Me.lbl_gen_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_2.Location = New System.Drawing.Point(22, 71)
        Me.lbl_gen_2.Name = "lbl_gen_2"
        Me.lbl_gen_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_2.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_2.TabIndex = 111
        Me.lbl_gen_2.Text = " "
        '
        'lbl_gen_1
        '
        Me.lbl_gen_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_1.Location = New System.Drawing.Point(22, 53)
        Me.lbl_gen_1.Name = "lbl_gen_1"
        Me.lbl_gen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_1.Size = New System.Drawing.Size(103, 14)
        Me.lbl_gen_1.TabIndex = 110
        Me.lbl_gen_1.Text = " "
        '
        'lbl_gen_0
        '
        Me.lbl_gen_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_0.Location = New System.Drawing.Point(22, 35)
        Me.lbl_gen_0.Name = "lbl_gen_0"
        Me.lbl_gen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_0.Size = New System.Drawing.Size(103, 13)
        Me.lbl_gen_0.TabIndex = 109
        Me.lbl_gen_0.Text = " "
        '
        'cmdViewCalcDetails
        '
        Me.cmdViewCalcDetails.Location = New System.Drawing.Point(383, 396)
        Me.cmdViewCalcDetails.Name = "cmdViewCalcDetails"
        Me.cmdViewCalcDetails.Size = New System.Drawing.Size(188, 25)
        Me.cmdViewCalcDetails.TabIndex = 110
        Me.cmdViewCalcDetails.Text = "View Calculation details"
        Me.cmdViewCalcDetails.UseVisualStyleBackColor = True
        '
        'frm_struct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(1111, 611)
        Me.Controls.Add(Me.cmdViewCalcDetails)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lbl_error_L)
        Me.Controls.Add(Me.imgDefnHidden)
        Me.Controls.Add(Me.tabLoading)
        Me.Controls.Add(Me.txt_theta)
        Me.Controls.Add(Me.txt_dbl_2)
        Me.Controls.Add(Me.txt_dbl_1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.txt_dbl_0)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.txt_c_2)
        Me.Controls.Add(Me.txt_c_1)
        Me.Controls.Add(Me.txt_c_0)
        Me.Controls.Add(Me.txt_a_in_7)
        Me.Controls.Add(Me.txt_a_in_6)
        Me.Controls.Add(Me.txt_a_in_5)
        Me.Controls.Add(Me.txt_a_in_4)
        Me.Controls.Add(Me.txt_a_in_3)
        Me.Controls.Add(Me.txt_a_in_2)
        Me.Controls.Add(Me.txt_a_in_1)
        Me.Controls.Add(Me.txt_a_in_0)
        Me.Controls.Add(Me._lbl_general_13)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me._lbl_general_23)
        Me.Controls.Add(Me._lbl_general_22)
        Me.Controls.Add(Me._lbl_general_21)
        Me.Controls.Add(Me.lbl_error)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me._lbl_general_20)
        Me.Controls.Add(Me._lbl_general_19)
        Me.Controls.Add(Me._lbl_general_18)
        Me.Controls.Add(Me._lbl_general_12)
        Me.Controls.Add(Me._lbl_general_8)
        Me.Controls.Add(Me._lbl_general_11)
        Me.Controls.Add(Me._lbl_general_10)
        Me.Controls.Add(Me._lbl_general_9)
        Me.Controls.Add(Me._lbl_general_7)
        Me.Controls.Add(Me._lbl_general_6)
        Me.Controls.Add(Me.lbl_general_5)
        Me.Controls.Add(Me._lbl_general_4)
        Me.Controls.Add(Me.lbl_general_3)
        Me.Controls.Add(Me._lbl_general_2)
        Me.Controls.Add(Me.lbl_general_1)
        Me.Controls.Add(Me.lbl_general_0)
        Me.Controls.Add(Me.Image3)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(50, 50)
        Me.Name = "frm_struct"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Structural data input"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabLoading.ResumeLayout(False)
        Me.TabPagePile.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPageStorm.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame4_1_load.ResumeLayout(False)
        Me.Frame4_1_load.PerformLayout()
        Me.TabPageFatigue.ResumeLayout(False)
        Me._Frame5_0.ResumeLayout(False)
        Me._Frame5_0.PerformLayout()
        CType(Me.grid_fatigue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefnHidden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
