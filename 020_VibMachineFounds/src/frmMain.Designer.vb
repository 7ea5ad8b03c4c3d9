Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnufile_3 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuEdit_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuEdit_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuEdit_3 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuEditM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuViewDefinitions As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintMassM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintPilesM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSlabPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSlabPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintCP2012M As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPileAnalysisPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPileAnalysisPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintPileFoundM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mPrintOutputM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuPlot_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuPlot_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPlotM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents lstWarnings As System.Windows.Forms.ListBox
	Public WithEvents lstErrors As System.Windows.Forms.ListBox
	Public WithEvents Lbl_LstWarnings As System.Windows.Forms.Label
	Public WithEvents lbl_lstErrors As System.Windows.Forms.Label
	Public WithEvents lblConstUnits As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblBase As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents _Label20_1 As System.Windows.Forms.Label
	Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents cmdMass_1 As System.Windows.Forms.Button
	Public WithEvents cmdMass_0 As System.Windows.Forms.Button
	Public WithEvents cmdMassGenProps As System.Windows.Forms.Button
	Public WithEvents cmdMass_3 As System.Windows.Forms.Button
	Public WithEvents txtGravity As System.Windows.Forms.TextBox
	Public WithEvents cmdUnitsHelp_0 As System.Windows.Forms.Button
	Public WithEvents _tabMain_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents cmdUnitsHelp_1 As System.Windows.Forms.Button
	Public WithEvents txtForcingLoads_11 As System.Windows.Forms.TextBox
	Public WithEvents txtForcingLoads_10 As System.Windows.Forms.TextBox
	Public WithEvents txtForcingLoads_9 As System.Windows.Forms.TextBox
	Public WithEvents txtForcingLoads_8 As System.Windows.Forms.TextBox
	Public WithEvents txtForcingLoads_7 As System.Windows.Forms.TextBox
	Dim mFaceColours(6) As System.Drawing.Color
	Private mClient As SecureOnCloudClient.SOCClient = Nothing
#End Region
End Class
