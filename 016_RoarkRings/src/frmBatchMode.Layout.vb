Partial Class frmBatchMode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatchMode))
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintOutputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecentFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdRunBatch = New System.Windows.Forms.Button()
        Me.txtBatchFile = New System.Windows.Forms.TextBox()
        Me.lblBatchFile = New System.Windows.Forms.Label()
        Me.cmdFileBrowse = New System.Windows.Forms.Button()
        Me.txtResult = New System.Windows.Forms.RichTextBox()
        Me.mnuContext_Copy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuContextCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdCopyResults = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdViewInputFile = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtExampleFile = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.cmdViewOutputFile = New System.Windows.Forms.Button()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.img_roark11 = New System.Windows.Forms.PictureBox()
        Me.img_roark0 = New System.Windows.Forms.PictureBox()
        Me.img_roark1 = New System.Windows.Forms.PictureBox()
        Me.img_roark6 = New System.Windows.Forms.PictureBox()
        Me.img_roark2 = New System.Windows.Forms.PictureBox()
        Me.img_roark5 = New System.Windows.Forms.PictureBox()
        Me.img_roark3 = New System.Windows.Forms.PictureBox()
        Me.img_roark4 = New System.Windows.Forms.PictureBox()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.img_roark12 = New System.Windows.Forms.PictureBox()
        Me.img_roark9 = New System.Windows.Forms.PictureBox()
        Me.img_roark7 = New System.Windows.Forms.PictureBox()
        Me.img_roark8 = New System.Windows.Forms.PictureBox()
        Me.img_roark10 = New System.Windows.Forms.PictureBox()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.mnuContext_Copy.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        CType(Me.img_roark11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_roark0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_roark1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_roark6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_roark2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_roark5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_roark3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_roark4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.img_roark12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_roark9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_roark7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_roark8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_roark10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dlgPrintPreview
        '
        Me.dlgPrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.dlgPrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.dlgPrintPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.dlgPrintPreview.Enabled = True
        Me.dlgPrintPreview.Icon = CType(resources.GetObject("dlgPrintPreview.Icon"), System.Drawing.Icon)
        Me.dlgPrintPreview.Name = "dlgPrintPreview"
        Me.dlgPrintPreview.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(906, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.PrintOutputToolStripMenuItem, Me.ToolStripMenuItem1, Me.mnuExit, Me.ToolStripMenuItem2, Me.mnuRecentFiles})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "File"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Image = CType(resources.GetObject("mnuFileOpen.Image"), System.Drawing.Image)
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(153, 22)
        Me.mnuFileOpen.Text = "Open input file"
        '
        'PrintOutputToolStripMenuItem
        '
        Me.PrintOutputToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem})
        Me.PrintOutputToolStripMenuItem.Name = "PrintOutputToolStripMenuItem"
        Me.PrintOutputToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.PrintOutputToolStripMenuItem.Text = "Print output"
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
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(150, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(153, 22)
        Me.mnuExit.Text = "Exit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(150, 6)
        '
        'mnuRecentFiles
        '
        Me.mnuRecentFiles.Name = "mnuRecentFiles"
        Me.mnuRecentFiles.Size = New System.Drawing.Size(153, 22)
        Me.mnuRecentFiles.Text = "Recent files..."
        '
        'cmdRunBatch
        '
        Me.cmdRunBatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRunBatch.Location = New System.Drawing.Point(771, 89)
        Me.cmdRunBatch.Name = "cmdRunBatch"
        Me.cmdRunBatch.Size = New System.Drawing.Size(129, 32)
        Me.cmdRunBatch.TabIndex = 1
        Me.cmdRunBatch.Text = "Run"
        Me.cmdRunBatch.UseVisualStyleBackColor = True
        '
        'txtBatchFile
        '
        Me.txtBatchFile.Location = New System.Drawing.Point(63, 61)
        Me.txtBatchFile.Name = "txtBatchFile"
        Me.txtBatchFile.Size = New System.Drawing.Size(693, 20)
        Me.txtBatchFile.TabIndex = 2
        '
        'lblBatchFile
        '
        Me.lblBatchFile.AutoSize = True
        Me.lblBatchFile.Location = New System.Drawing.Point(10, 64)
        Me.lblBatchFile.Name = "lblBatchFile"
        Me.lblBatchFile.Size = New System.Drawing.Size(47, 13)
        Me.lblBatchFile.TabIndex = 3
        Me.lblBatchFile.Text = "Input file"
        '
        'cmdFileBrowse
        '
        Me.cmdFileBrowse.Location = New System.Drawing.Point(770, 59)
        Me.cmdFileBrowse.Name = "cmdFileBrowse"
        Me.cmdFileBrowse.Size = New System.Drawing.Size(60, 23)
        Me.cmdFileBrowse.TabIndex = 4
        Me.cmdFileBrowse.Text = "Browse..."
        Me.cmdFileBrowse.UseVisualStyleBackColor = True
        '
        'txtResult
        '
        Me.txtResult.ContextMenuStrip = Me.mnuContext_Copy
        Me.txtResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResult.Location = New System.Drawing.Point(397, 129)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(502, 526)
        Me.txtResult.TabIndex = 5
        Me.txtResult.Text = ""
        '
        'mnuContext_Copy
        '
        Me.mnuContext_Copy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContextCopy, Me.mnuContextCut, Me.mnuContextPaste})
        Me.mnuContext_Copy.Name = "mnuContext_Copy"
        Me.mnuContext_Copy.Size = New System.Drawing.Size(103, 70)
        '
        'mnuContextCopy
        '
        Me.mnuContextCopy.Name = "mnuContextCopy"
        Me.mnuContextCopy.Size = New System.Drawing.Size(102, 22)
        Me.mnuContextCopy.Text = "Copy"
        '
        'mnuContextCut
        '
        Me.mnuContextCut.Name = "mnuContextCut"
        Me.mnuContextCut.Size = New System.Drawing.Size(102, 22)
        Me.mnuContextCut.Text = "Cut"
        '
        'mnuContextPaste
        '
        Me.mnuContextPaste.Name = "mnuContextPaste"
        Me.mnuContextPaste.Size = New System.Drawing.Size(102, 22)
        Me.mnuContextPaste.Text = "Paste"
        '
        'cmdCopyResults
        '
        Me.cmdCopyResults.Location = New System.Drawing.Point(810, 30)
        Me.cmdCopyResults.Name = "cmdCopyResults"
        Me.cmdCopyResults.Size = New System.Drawing.Size(84, 22)
        Me.cmdCopyResults.TabIndex = 54
        Me.cmdCopyResults.Text = "Copy results "
        Me.cmdCopyResults.UseVisualStyleBackColor = True
        Me.cmdCopyResults.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(296, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Results"
        '
        'cmdViewInputFile
        '
        Me.cmdViewInputFile.Location = New System.Drawing.Point(836, 59)
        Me.cmdViewInputFile.Name = "cmdViewInputFile"
        Me.cmdViewInputFile.Size = New System.Drawing.Size(63, 23)
        Me.cmdViewInputFile.TabIndex = 57
        Me.cmdViewInputFile.Text = "View file"
        Me.cmdViewInputFile.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(13, 323)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(372, 332)
        Me.TabControl1.TabIndex = 59
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblInstructions)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(364, 306)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Input limitations"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lblInstructions
        '
        Me.lblInstructions.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.Location = New System.Drawing.Point(6, 58)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(348, 230)
        Me.lblInstructions.TabIndex = 1
        Me.lblInstructions.Text = "Label6"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(348, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "These are the same input limits as for the single mode input." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtExampleFile)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(364, 306)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Example file"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtExampleFile
        '
        Me.txtExampleFile.Location = New System.Drawing.Point(0, 9)
        Me.txtExampleFile.Multiline = True
        Me.txtExampleFile.Name = "txtExampleFile"
        Me.txtExampleFile.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtExampleFile.Size = New System.Drawing.Size(361, 270)
        Me.txtExampleFile.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(594, 14)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Run 2D or Roark analyses in batch mode. Enter a plain text formatted input data f" & _
    "ile name and click on 'Run'." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(965, 67)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(33, 64)
        Me.TextBox1.TabIndex = 62
        Me.TextBox1.Visible = False
        '
        'cmdViewOutputFile
        '
        Me.cmdViewOutputFile.Location = New System.Drawing.Point(463, 100)
        Me.cmdViewOutputFile.Name = "cmdViewOutputFile"
        Me.cmdViewOutputFile.Size = New System.Drawing.Size(169, 23)
        Me.cmdViewOutputFile.TabIndex = 63
        Me.cmdViewOutputFile.Text = "View/Print/save results to file..."
        Me.cmdViewOutputFile.UseVisualStyleBackColor = True
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 27)
        Me.SSTab1.Location = New System.Drawing.Point(13, 99)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(368, 218)
        Me.SSTab1.TabIndex = 64
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._SSTab1_TabPage0.Controls.Add(Me.img_roark11)
        Me._SSTab1_TabPage0.Controls.Add(Me.img_roark0)
        Me._SSTab1_TabPage0.Controls.Add(Me.img_roark1)
        Me._SSTab1_TabPage0.Controls.Add(Me.img_roark6)
        Me._SSTab1_TabPage0.Controls.Add(Me.img_roark2)
        Me._SSTab1_TabPage0.Controls.Add(Me.img_roark5)
        Me._SSTab1_TabPage0.Controls.Add(Me.img_roark3)
        Me._SSTab1_TabPage0.Controls.Add(Me.img_roark4)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 31)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(360, 183)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Roark cases"
        '
        'img_roark11
        '
        Me.img_roark11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark11.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark11.Image = CType(resources.GetObject("img_roark11.Image"), System.Drawing.Image)
        Me.img_roark11.Location = New System.Drawing.Point(267, 6)
        Me.img_roark11.Name = "img_roark11"
        Me.img_roark11.Size = New System.Drawing.Size(82, 82)
        Me.img_roark11.TabIndex = 0
        Me.img_roark11.TabStop = False
        '
        'img_roark0
        '
        Me.img_roark0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark0.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark0.Image = CType(resources.GetObject("img_roark0.Image"), System.Drawing.Image)
        Me.img_roark0.Location = New System.Drawing.Point(3, 6)
        Me.img_roark0.Name = "img_roark0"
        Me.img_roark0.Size = New System.Drawing.Size(82, 82)
        Me.img_roark0.TabIndex = 1
        Me.img_roark0.TabStop = False
        '
        'img_roark1
        '
        Me.img_roark1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark1.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark1.Image = CType(resources.GetObject("img_roark1.Image"), System.Drawing.Image)
        Me.img_roark1.Location = New System.Drawing.Point(91, 6)
        Me.img_roark1.Name = "img_roark1"
        Me.img_roark1.Size = New System.Drawing.Size(82, 82)
        Me.img_roark1.TabIndex = 2
        Me.img_roark1.TabStop = False
        '
        'img_roark6
        '
        Me.img_roark6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark6.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark6.Image = CType(resources.GetObject("img_roark6.Image"), System.Drawing.Image)
        Me.img_roark6.Location = New System.Drawing.Point(267, 94)
        Me.img_roark6.Name = "img_roark6"
        Me.img_roark6.Size = New System.Drawing.Size(82, 82)
        Me.img_roark6.TabIndex = 7
        Me.img_roark6.TabStop = False
        '
        'img_roark2
        '
        Me.img_roark2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark2.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark2.Image = CType(resources.GetObject("img_roark2.Image"), System.Drawing.Image)
        Me.img_roark2.Location = New System.Drawing.Point(179, 6)
        Me.img_roark2.Name = "img_roark2"
        Me.img_roark2.Size = New System.Drawing.Size(82, 82)
        Me.img_roark2.TabIndex = 3
        Me.img_roark2.TabStop = False
        '
        'img_roark5
        '
        Me.img_roark5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark5.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark5.Image = CType(resources.GetObject("img_roark5.Image"), System.Drawing.Image)
        Me.img_roark5.Location = New System.Drawing.Point(179, 94)
        Me.img_roark5.Name = "img_roark5"
        Me.img_roark5.Size = New System.Drawing.Size(82, 82)
        Me.img_roark5.TabIndex = 6
        Me.img_roark5.TabStop = False
        '
        'img_roark3
        '
        Me.img_roark3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark3.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark3.Image = CType(resources.GetObject("img_roark3.Image"), System.Drawing.Image)
        Me.img_roark3.Location = New System.Drawing.Point(3, 94)
        Me.img_roark3.Name = "img_roark3"
        Me.img_roark3.Size = New System.Drawing.Size(82, 82)
        Me.img_roark3.TabIndex = 4
        Me.img_roark3.TabStop = False
        '
        'img_roark4
        '
        Me.img_roark4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark4.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark4.Image = CType(resources.GetObject("img_roark4.Image"), System.Drawing.Image)
        Me.img_roark4.Location = New System.Drawing.Point(91, 94)
        Me.img_roark4.Name = "img_roark4"
        Me.img_roark4.Size = New System.Drawing.Size(82, 82)
        Me.img_roark4.TabIndex = 5
        Me.img_roark4.TabStop = False
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._SSTab1_TabPage1.Controls.Add(Me.img_roark12)
        Me._SSTab1_TabPage1.Controls.Add(Me.img_roark9)
        Me._SSTab1_TabPage1.Controls.Add(Me.img_roark7)
        Me._SSTab1_TabPage1.Controls.Add(Me.img_roark8)
        Me._SSTab1_TabPage1.Controls.Add(Me.img_roark10)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 31)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(360, 183)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Roark Combs."
        '
        'img_roark12
        '
        Me.img_roark12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark12.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark12.Image = CType(resources.GetObject("img_roark12.Image"), System.Drawing.Image)
        Me.img_roark12.Location = New System.Drawing.Point(179, 3)
        Me.img_roark12.Name = "img_roark12"
        Me.img_roark12.Size = New System.Drawing.Size(82, 82)
        Me.img_roark12.TabIndex = 0
        Me.img_roark12.TabStop = False
        '
        'img_roark9
        '
        Me.img_roark9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark9.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark9.Image = CType(resources.GetObject("img_roark9.Image"), System.Drawing.Image)
        Me.img_roark9.Location = New System.Drawing.Point(4, 91)
        Me.img_roark9.Name = "img_roark9"
        Me.img_roark9.Size = New System.Drawing.Size(82, 82)
        Me.img_roark9.TabIndex = 2
        Me.img_roark9.TabStop = False
        '
        'img_roark7
        '
        Me.img_roark7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark7.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark7.Image = CType(resources.GetObject("img_roark7.Image"), System.Drawing.Image)
        Me.img_roark7.Location = New System.Drawing.Point(91, 91)
        Me.img_roark7.Name = "img_roark7"
        Me.img_roark7.Size = New System.Drawing.Size(82, 82)
        Me.img_roark7.TabIndex = 1
        Me.img_roark7.TabStop = False
        '
        'img_roark8
        '
        Me.img_roark8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark8.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark8.Image = CType(resources.GetObject("img_roark8.Image"), System.Drawing.Image)
        Me.img_roark8.Location = New System.Drawing.Point(3, 3)
        Me.img_roark8.Name = "img_roark8"
        Me.img_roark8.Size = New System.Drawing.Size(82, 82)
        Me.img_roark8.TabIndex = 3
        Me.img_roark8.TabStop = False
        '
        'img_roark10
        '
        Me.img_roark10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_roark10.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_roark10.Image = CType(resources.GetObject("img_roark10.Image"), System.Drawing.Image)
        Me.img_roark10.Location = New System.Drawing.Point(91, 3)
        Me.img_roark10.Name = "img_roark10"
        Me.img_roark10.Size = New System.Drawing.Size(82, 82)
        Me.img_roark10.TabIndex = 4
        Me.img_roark10.TabStop = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._SSTab1_TabPage2.Controls.Add(Me.PictureBox1)
        Me._SSTab1_TabPage2.Controls.Add(Me.PictureBox2)
        Me._SSTab1_TabPage2.Controls.Add(Me.PictureBox3)
        Me._SSTab1_TabPage2.Controls.Add(Me.PictureBox4)
        Me._SSTab1_TabPage2.Controls.Add(Me.PictureBox5)
        Me._SSTab1_TabPage2.Controls.Add(Me.PictureBox6)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 31)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(360, 183)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "2D analysis"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(82, 82)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(92, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(82, 82)
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(180, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(82, 82)
        Me.PictureBox3.TabIndex = 8
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(4, 91)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(82, 82)
        Me.PictureBox4.TabIndex = 9
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(92, 91)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(82, 82)
        Me.PictureBox5.TabIndex = 10
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(180, 91)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(82, 82)
        Me.PictureBox6.TabIndex = 11
        Me.PictureBox6.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(394, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Results"
        '
        'frmBatchMode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(906, 661)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.cmdViewOutputFile)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.cmdCopyResults)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.cmdViewInputFile)
        Me.Controls.Add(Me.lblBatchFile)
        Me.Controls.Add(Me.txtBatchFile)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.cmdRunBatch)
        Me.Controls.Add(Me.cmdFileBrowse)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmBatchMode"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Batch mode"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.mnuContext_Copy.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        CType(Me.img_roark11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_roark0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_roark1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_roark6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_roark2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_roark5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_roark3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_roark4, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        CType(Me.img_roark12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_roark9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_roark7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_roark8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_roark10, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
