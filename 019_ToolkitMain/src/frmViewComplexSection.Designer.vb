<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmViewComplexSection
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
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
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mnuDone As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuviewElements As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuviewPrincipalAxes As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuviewTrueScale As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuViewM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents picSection As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewComplexSection))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuDone = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuviewElements = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewOrigin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewGeometricAxes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuviewPrincipalAxes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewPlasticAxes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFillElements = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuviewTrueScale = New System.Windows.Forms.ToolStripMenuItem()
        Me.picSection = New System.Windows.Forms.PictureBox()
        Me.MainMenu1.SuspendLayout()
        CType(Me.picSection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDone, Me.mnuViewM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(269, 24)
        Me.MainMenu1.TabIndex = 1
        '
        'mnuDone
        '
        Me.mnuDone.Name = "mnuDone"
        Me.mnuDone.Size = New System.Drawing.Size(47, 20)
        Me.mnuDone.Text = "Done"
        '
        'mnuViewM
        '
        Me.mnuViewM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuviewElements, Me.mnuViewOrigin, Me.mnuViewGeometricAxes, Me.mnuviewPrincipalAxes, Me.mnuViewPlasticAxes, Me.mnuFillElements, Me.mnuviewTrueScale})
        Me.mnuViewM.Name = "mnuViewM"
        Me.mnuViewM.Size = New System.Drawing.Size(44, 20)
        Me.mnuViewM.Text = "View"
        '
        'mnuviewElements
        '
        Me.mnuviewElements.CheckOnClick = True
        Me.mnuviewElements.Name = "mnuviewElements"
        Me.mnuviewElements.Size = New System.Drawing.Size(167, 22)
        Me.mnuviewElements.Text = "Element numbers"
        '
        'mnuViewOrigin
        '
        Me.mnuViewOrigin.CheckOnClick = True
        Me.mnuViewOrigin.Name = "mnuViewOrigin"
        Me.mnuViewOrigin.Size = New System.Drawing.Size(167, 22)
        Me.mnuViewOrigin.Text = "Origin"
        '
        'mnuViewGeometricAxes
        '
        Me.mnuViewGeometricAxes.CheckOnClick = True
        Me.mnuViewGeometricAxes.Name = "mnuViewGeometricAxes"
        Me.mnuViewGeometricAxes.Size = New System.Drawing.Size(167, 22)
        Me.mnuViewGeometricAxes.Text = "Geometric axes"
        '
        'mnuviewPrincipalAxes
        '
        Me.mnuviewPrincipalAxes.CheckOnClick = True
        Me.mnuviewPrincipalAxes.Name = "mnuviewPrincipalAxes"
        Me.mnuviewPrincipalAxes.Size = New System.Drawing.Size(167, 22)
        Me.mnuviewPrincipalAxes.Text = "u-v axes"
        '
        'mnuViewPlasticAxes
        '
        Me.mnuViewPlasticAxes.CheckOnClick = True
        Me.mnuViewPlasticAxes.Name = "mnuViewPlasticAxes"
        Me.mnuViewPlasticAxes.Size = New System.Drawing.Size(167, 22)
        Me.mnuViewPlasticAxes.Text = "Plastic axes"
        '
        'mnuFillElements
        '
        Me.mnuFillElements.CheckOnClick = True
        Me.mnuFillElements.Name = "mnuFillElements"
        Me.mnuFillElements.Size = New System.Drawing.Size(167, 22)
        Me.mnuFillElements.Text = "Fill elements"
        '
        'mnuviewTrueScale
        '
        Me.mnuviewTrueScale.Checked = True
        Me.mnuviewTrueScale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuviewTrueScale.Name = "mnuviewTrueScale"
        Me.mnuviewTrueScale.Size = New System.Drawing.Size(167, 22)
        Me.mnuviewTrueScale.Text = "True scale"
        Me.mnuviewTrueScale.Visible = False
        '
        'picSection
        '
        Me.picSection.BackColor = System.Drawing.Color.White
        Me.picSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.picSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picSection.Location = New System.Drawing.Point(0, 24)
        Me.picSection.Name = "picSection"
        Me.picSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picSection.Size = New System.Drawing.Size(267, 267)
        Me.picSection.TabIndex = 0
        Me.picSection.TabStop = False
        '
        'frmViewComplexSection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(269, 293)
        Me.Controls.Add(Me.picSection)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(505, 213)
        Me.MaximizeBox = False
        Me.Name = "frmViewComplexSection"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "View section"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.picSection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents mnuViewPlasticAxes As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuViewOrigin As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuViewGeometricAxes As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuFillElements As System.Windows.Forms.ToolStripMenuItem
#End Region 
End Class
