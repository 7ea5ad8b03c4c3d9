<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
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

    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents cmdRoark As System.Windows.Forms.Button
    Public WithEvents cmd2D As System.Windows.Forms.Button
    Public WithEvents cmdBatch As System.Windows.Forms.Button
    Public WithEvents lblDegrees As System.Windows.Forms.Label
    Public WithEvents txt_degrees As System.Windows.Forms.TextBox
    Public WithEvents img_roark0 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark1 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark2 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark3 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark4 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark5 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark6 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark7 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark8 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark9 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark10 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark11 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark12 As System.Windows.Forms.PictureBox
    Public WithEvents img_2D0 As System.Windows.Forms.PictureBox
    Public WithEvents img_2D1 As System.Windows.Forms.PictureBox
    Public WithEvents img_2D2 As System.Windows.Forms.PictureBox
    Public WithEvents img_2D3 As System.Windows.Forms.PictureBox
    Public WithEvents img_2D4 As System.Windows.Forms.PictureBox
    Public WithEvents img_2D5 As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.cmdRoark = New System.Windows.Forms.Button()
        Me.cmd2D = New System.Windows.Forms.Button()
        Me.cmdBatch = New System.Windows.Forms.Button()
        Me.lblDegrees = New System.Windows.Forms.Label()
        Me.txt_degrees = New System.Windows.Forms.TextBox()
        Me.img_roark0 = New System.Windows.Forms.PictureBox()
        Me.img_roark1 = New System.Windows.Forms.PictureBox()
        Me.img_roark2 = New System.Windows.Forms.PictureBox()
        Me.img_roark3 = New System.Windows.Forms.PictureBox()
        Me.img_roark4 = New System.Windows.Forms.PictureBox()
        Me.img_roark5 = New System.Windows.Forms.PictureBox()
        Me.img_roark6 = New System.Windows.Forms.PictureBox()
        Me.img_roark7 = New System.Windows.Forms.PictureBox()
        Me.img_roark8 = New System.Windows.Forms.PictureBox()
        Me.img_roark9 = New System.Windows.Forms.PictureBox()
        Me.img_roark10 = New System.Windows.Forms.PictureBox()
        Me.img_roark11 = New System.Windows.Forms.PictureBox()
        Me.img_roark12 = New System.Windows.Forms.PictureBox()
        Me.img_2D0 = New System.Windows.Forms.PictureBox()
        Me.img_2D1 = New System.Windows.Forms.PictureBox()
        Me.img_2D2 = New System.Windows.Forms.PictureBox()
        Me.img_2D3 = New System.Windows.Forms.PictureBox()
        Me.img_2D4 = New System.Windows.Forms.PictureBox()
        Me.img_2D5 = New System.Windows.Forms.PictureBox()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(520, 24)
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Text = "File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "Exit"
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Text = "Help"
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "Contents"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Text = "About"
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(20, 35)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(480, 40)
        Me.lblTitle.Text = "Stresses in ring stiffeners: Roark's formulas, a 2D ring analysis or a batch of rings from a file."
        '
        'cmdRoark
        '
        Me.cmdRoark.Location = New System.Drawing.Point(20, 85)
        Me.cmdRoark.Name = "cmdRoark"
        Me.cmdRoark.Size = New System.Drawing.Size(480, 40)
        Me.cmdRoark.Text = "Ring geometry and loads  (Roark's formulas)"
        '
        'cmd2D
        '
        Me.cmd2D.Location = New System.Drawing.Point(20, 135)
        Me.cmd2D.Name = "cmd2D"
        Me.cmd2D.Size = New System.Drawing.Size(480, 40)
        Me.cmd2D.Text = "Ring section and supports  (2D ring analysis)"
        '
        'cmdBatch
        '
        Me.cmdBatch.Location = New System.Drawing.Point(20, 185)
        Me.cmdBatch.Name = "cmdBatch"
        Me.cmdBatch.Size = New System.Drawing.Size(480, 40)
        Me.cmdBatch.Text = "Batch mode  (rings from an input file)"
        '
        'lblDegrees
        '
        Me.lblDegrees.Location = New System.Drawing.Point(20, 243)
        Me.lblDegrees.Name = "lblDegrees"
        Me.lblDegrees.Size = New System.Drawing.Size(300, 20)
        Me.lblDegrees.Text = "Results round the ring every (degrees)"
        '
        'txt_degrees
        '
        Me.txt_degrees.Location = New System.Drawing.Point(330, 240)
        Me.txt_degrees.Name = "txt_degrees"
        Me.txt_degrees.ReadOnly = True
        Me.txt_degrees.Size = New System.Drawing.Size(60, 20)
        '
        'img_roark0
        '
        Me.img_roark0.Image = CType(resources.GetObject("img_roark0.Image"), System.Drawing.Image)
        Me.img_roark0.Location = New System.Drawing.Point(10, 400)
        Me.img_roark0.Name = "img_roark0"
        Me.img_roark0.Size = New System.Drawing.Size(90, 90)
        Me.img_roark0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark0.Visible = False
        '
        'img_roark1
        '
        Me.img_roark1.Image = CType(resources.GetObject("img_roark1.Image"), System.Drawing.Image)
        Me.img_roark1.Location = New System.Drawing.Point(105, 400)
        Me.img_roark1.Name = "img_roark1"
        Me.img_roark1.Size = New System.Drawing.Size(90, 90)
        Me.img_roark1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark1.Visible = False
        '
        'img_roark2
        '
        Me.img_roark2.Image = CType(resources.GetObject("img_roark2.Image"), System.Drawing.Image)
        Me.img_roark2.Location = New System.Drawing.Point(200, 400)
        Me.img_roark2.Name = "img_roark2"
        Me.img_roark2.Size = New System.Drawing.Size(90, 90)
        Me.img_roark2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark2.Visible = False
        '
        'img_roark3
        '
        Me.img_roark3.Image = CType(resources.GetObject("img_roark3.Image"), System.Drawing.Image)
        Me.img_roark3.Location = New System.Drawing.Point(295, 400)
        Me.img_roark3.Name = "img_roark3"
        Me.img_roark3.Size = New System.Drawing.Size(90, 90)
        Me.img_roark3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark3.Visible = False
        '
        'img_roark4
        '
        Me.img_roark4.Image = CType(resources.GetObject("img_roark4.Image"), System.Drawing.Image)
        Me.img_roark4.Location = New System.Drawing.Point(390, 400)
        Me.img_roark4.Name = "img_roark4"
        Me.img_roark4.Size = New System.Drawing.Size(90, 90)
        Me.img_roark4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark4.Visible = False
        '
        'img_roark5
        '
        Me.img_roark5.Image = CType(resources.GetObject("img_roark5.Image"), System.Drawing.Image)
        Me.img_roark5.Location = New System.Drawing.Point(485, 400)
        Me.img_roark5.Name = "img_roark5"
        Me.img_roark5.Size = New System.Drawing.Size(90, 90)
        Me.img_roark5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark5.Visible = False
        '
        'img_roark6
        '
        Me.img_roark6.Image = CType(resources.GetObject("img_roark6.Image"), System.Drawing.Image)
        Me.img_roark6.Location = New System.Drawing.Point(580, 400)
        Me.img_roark6.Name = "img_roark6"
        Me.img_roark6.Size = New System.Drawing.Size(90, 90)
        Me.img_roark6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark6.Visible = False
        '
        'img_roark7
        '
        Me.img_roark7.Image = CType(resources.GetObject("img_roark7.Image"), System.Drawing.Image)
        Me.img_roark7.Location = New System.Drawing.Point(675, 400)
        Me.img_roark7.Name = "img_roark7"
        Me.img_roark7.Size = New System.Drawing.Size(90, 90)
        Me.img_roark7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark7.Visible = False
        '
        'img_roark8
        '
        Me.img_roark8.Image = CType(resources.GetObject("img_roark8.Image"), System.Drawing.Image)
        Me.img_roark8.Location = New System.Drawing.Point(770, 400)
        Me.img_roark8.Name = "img_roark8"
        Me.img_roark8.Size = New System.Drawing.Size(90, 90)
        Me.img_roark8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark8.Visible = False
        '
        'img_roark9
        '
        Me.img_roark9.Image = CType(resources.GetObject("img_roark9.Image"), System.Drawing.Image)
        Me.img_roark9.Location = New System.Drawing.Point(865, 400)
        Me.img_roark9.Name = "img_roark9"
        Me.img_roark9.Size = New System.Drawing.Size(90, 90)
        Me.img_roark9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark9.Visible = False
        '
        'img_roark10
        '
        Me.img_roark10.Image = CType(resources.GetObject("img_roark10.Image"), System.Drawing.Image)
        Me.img_roark10.Location = New System.Drawing.Point(10, 495)
        Me.img_roark10.Name = "img_roark10"
        Me.img_roark10.Size = New System.Drawing.Size(90, 90)
        Me.img_roark10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark10.Visible = False
        '
        'img_roark11
        '
        Me.img_roark11.Image = CType(resources.GetObject("img_roark11.Image"), System.Drawing.Image)
        Me.img_roark11.Location = New System.Drawing.Point(105, 495)
        Me.img_roark11.Name = "img_roark11"
        Me.img_roark11.Size = New System.Drawing.Size(90, 90)
        Me.img_roark11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark11.Visible = False
        '
        'img_roark12
        '
        Me.img_roark12.Image = CType(resources.GetObject("img_roark12.Image"), System.Drawing.Image)
        Me.img_roark12.Location = New System.Drawing.Point(200, 495)
        Me.img_roark12.Name = "img_roark12"
        Me.img_roark12.Size = New System.Drawing.Size(90, 90)
        Me.img_roark12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_roark12.Visible = False
        '
        'img_2D0
        '
        Me.img_2D0.Image = CType(resources.GetObject("img_2D0.Image"), System.Drawing.Image)
        Me.img_2D0.Location = New System.Drawing.Point(295, 495)
        Me.img_2D0.Name = "img_2D0"
        Me.img_2D0.Size = New System.Drawing.Size(90, 90)
        Me.img_2D0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_2D0.Visible = False
        '
        'img_2D1
        '
        Me.img_2D1.Image = CType(resources.GetObject("img_2D1.Image"), System.Drawing.Image)
        Me.img_2D1.Location = New System.Drawing.Point(390, 495)
        Me.img_2D1.Name = "img_2D1"
        Me.img_2D1.Size = New System.Drawing.Size(90, 90)
        Me.img_2D1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_2D1.Visible = False
        '
        'img_2D2
        '
        Me.img_2D2.Image = CType(resources.GetObject("img_2D2.Image"), System.Drawing.Image)
        Me.img_2D2.Location = New System.Drawing.Point(485, 495)
        Me.img_2D2.Name = "img_2D2"
        Me.img_2D2.Size = New System.Drawing.Size(90, 90)
        Me.img_2D2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_2D2.Visible = False
        '
        'img_2D3
        '
        Me.img_2D3.Image = CType(resources.GetObject("img_2D3.Image"), System.Drawing.Image)
        Me.img_2D3.Location = New System.Drawing.Point(580, 495)
        Me.img_2D3.Name = "img_2D3"
        Me.img_2D3.Size = New System.Drawing.Size(90, 90)
        Me.img_2D3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_2D3.Visible = False
        '
        'img_2D4
        '
        Me.img_2D4.Image = CType(resources.GetObject("img_2D4.Image"), System.Drawing.Image)
        Me.img_2D4.Location = New System.Drawing.Point(675, 495)
        Me.img_2D4.Name = "img_2D4"
        Me.img_2D4.Size = New System.Drawing.Size(90, 90)
        Me.img_2D4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_2D4.Visible = False
        '
        'img_2D5
        '
        Me.img_2D5.Image = CType(resources.GetObject("img_2D5.Image"), System.Drawing.Image)
        Me.img_2D5.Location = New System.Drawing.Point(770, 495)
        Me.img_2D5.Name = "img_2D5"
        Me.img_2D5.Size = New System.Drawing.Size(90, 90)
        Me.img_2D5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_2D5.Visible = False
        '
        'frm_Main
        '
        Me.ClientSize = New System.Drawing.Size(520, 280)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.cmdRoark)
        Me.Controls.Add(Me.cmd2D)
        Me.Controls.Add(Me.cmdBatch)
        Me.Controls.Add(Me.lblDegrees)
        Me.Controls.Add(Me.txt_degrees)
        Me.Controls.Add(Me.img_roark0)
        Me.Controls.Add(Me.img_roark1)
        Me.Controls.Add(Me.img_roark2)
        Me.Controls.Add(Me.img_roark3)
        Me.Controls.Add(Me.img_roark4)
        Me.Controls.Add(Me.img_roark5)
        Me.Controls.Add(Me.img_roark6)
        Me.Controls.Add(Me.img_roark7)
        Me.Controls.Add(Me.img_roark8)
        Me.Controls.Add(Me.img_roark9)
        Me.Controls.Add(Me.img_roark10)
        Me.Controls.Add(Me.img_roark11)
        Me.Controls.Add(Me.img_roark12)
        Me.Controls.Add(Me.img_2D0)
        Me.Controls.Add(Me.img_2D1)
        Me.Controls.Add(Me.img_2D2)
        Me.Controls.Add(Me.img_2D3)
        Me.Controls.Add(Me.img_2D4)
        Me.Controls.Add(Me.img_2D5)
        Me.Controls.Add(Me.MainMenu1)
        Me.MainMenuStrip = Me.MainMenu1
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Roark rings"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
