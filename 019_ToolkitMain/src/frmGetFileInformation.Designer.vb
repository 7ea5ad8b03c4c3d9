<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetFileInformation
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGetFileInformation))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuCheckbinary = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditCut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditPaste = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuEdit_3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditFont = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCheck = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWebsite = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCreateBinary = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.dlgFont = New System.Windows.Forms.FontDialog
        Me.txtOutput = New System.Windows.Forms.RichTextBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.chkNotAtToolkitStartUp = New System.Windows.Forms.CheckBox
        Me.MainMenu1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCheckbinary, Me.mnuEditM, Me.mnuCheck, Me.mnuWebsite, Me.mnuCreateBinary, Me.mnuExit})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(518, 24)
        Me.MainMenu1.TabIndex = 5
        '
        'mnuCheckbinary
        '
        Me.mnuCheckbinary.Name = "mnuCheckbinary"
        Me.mnuCheckbinary.Size = New System.Drawing.Size(98, 20)
        Me.mnuCheckbinary.Text = "Check Versions"
        '
        'mnuEditM
        '
        Me.mnuEditM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditCut, Me.mnuEditCopy, Me.mnuEditPaste, Me._mnuEdit_3, Me.mnuEditFont})
        Me.mnuEditM.Name = "mnuEditM"
        Me.mnuEditM.Size = New System.Drawing.Size(39, 20)
        Me.mnuEditM.Text = "Edit"
        Me.mnuEditM.Visible = False
        '
        'mnuEditCut
        '
        Me.mnuEditCut.Name = "mnuEditCut"
        Me.mnuEditCut.Size = New System.Drawing.Size(102, 22)
        Me.mnuEditCut.Text = "Cut"
        '
        'mnuEditCopy
        '
        Me.mnuEditCopy.Name = "mnuEditCopy"
        Me.mnuEditCopy.Size = New System.Drawing.Size(102, 22)
        Me.mnuEditCopy.Text = "Copy"
        '
        'mnuEditPaste
        '
        Me.mnuEditPaste.Name = "mnuEditPaste"
        Me.mnuEditPaste.Size = New System.Drawing.Size(102, 22)
        Me.mnuEditPaste.Text = "Paste"
        '
        '_mnuEdit_3
        '
        Me._mnuEdit_3.Name = "_mnuEdit_3"
        Me._mnuEdit_3.Size = New System.Drawing.Size(99, 6)
        '
        'mnuEditFont
        '
        Me.mnuEditFont.Name = "mnuEditFont"
        Me.mnuEditFont.Size = New System.Drawing.Size(102, 22)
        Me.mnuEditFont.Text = "Font"
        '
        'mnuCheck
        '
        Me.mnuCheck.Name = "mnuCheck"
        Me.mnuCheck.Size = New System.Drawing.Size(125, 20)
        Me.mnuCheck.Text = "Check for Updates   "
        Me.mnuCheck.Visible = False
        '
        'mnuWebsite
        '
        Me.mnuWebsite.Name = "mnuWebsite"
        Me.mnuWebsite.Size = New System.Drawing.Size(97, 20)
        Me.mnuWebsite.Text = "Go to website  "
        Me.mnuWebsite.Visible = False
        '
        'mnuCreateBinary
        '
        Me.mnuCreateBinary.Name = "mnuCreateBinary"
        Me.mnuCreateBinary.Size = New System.Drawing.Size(115, 20)
        Me.mnuCreateBinary.Text = "CreateVersions file"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(37, 20)
        Me.mnuExit.Text = "Exit"
        '
        'txtOutput
        '
        Me.txtOutput.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtOutput.Location = New System.Drawing.Point(0, 48)
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.Size = New System.Drawing.Size(517, 242)
        Me.txtOutput.TabIndex = 6
        Me.txtOutput.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(103, 70)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'chkNotAtToolkitStartUp
        '
        Me.chkNotAtToolkitStartUp.AutoSize = True
        Me.chkNotAtToolkitStartUp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNotAtToolkitStartUp.Location = New System.Drawing.Point(12, 27)
        Me.chkNotAtToolkitStartUp.Name = "chkNotAtToolkitStartUp"
        Me.chkNotAtToolkitStartUp.Size = New System.Drawing.Size(190, 17)
        Me.chkNotAtToolkitStartUp.TabIndex = 7
        Me.chkNotAtToolkitStartUp.Text = "Do not show this at Toolkit start-up"
        Me.chkNotAtToolkitStartUp.UseVisualStyleBackColor = True
        Me.chkNotAtToolkitStartUp.Visible = False
        '
        'frmGetFileInformation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 292)
        Me.Controls.Add(Me.chkNotAtToolkitStartUp)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.txtOutput)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGetFileInformation"
        Me.Text = "Version check"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuCheckbinary As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditCut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditCopy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditPaste As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuEdit_3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEditFont As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCheck As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWebsite As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCreateBinary As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents txtOutput As System.Windows.Forms.RichTextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkNotAtToolkitStartUp As System.Windows.Forms.CheckBox
End Class
