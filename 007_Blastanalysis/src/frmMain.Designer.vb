Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		mchrOmega = "Ω"
		mchrPhi = "Φ"
		mchrdelta = "δ"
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
	Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSDOFPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSDOFPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintSDOF As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSDOFtablePrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSDOFtablePrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintSDOFtable As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBeamCheckPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBeamCheckPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintBeamCheck As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAISCPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAISCPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAISC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintCodeCheck As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDuctPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDuctPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintDuctility As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewDataM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditCopy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents cmdProceed As System.Windows.Forms.Button
	Public WithEvents optLoad_10 As System.Windows.Forms.RadioButton
	Public WithEvents optLoad_9 As System.Windows.Forms.RadioButton
	Public WithEvents optLoad_8 As System.Windows.Forms.RadioButton
	Public WithEvents optLoad_0 As System.Windows.Forms.RadioButton
	Public WithEvents optLoad_1 As System.Windows.Forms.RadioButton
	Public WithEvents optLoad_2 As System.Windows.Forms.RadioButton
	Public WithEvents optLoad_5 As System.Windows.Forms.RadioButton
	Public WithEvents optLoad_4 As System.Windows.Forms.RadioButton
	Public WithEvents optLoad_3 As System.Windows.Forms.RadioButton
	Public WithEvents optLoad_7 As System.Windows.Forms.RadioButton
	Public WithEvents optLoad_6 As System.Windows.Forms.RadioButton
    Public WithEvents optLoad_11 As System.Windows.Forms.RadioButton
    Public WithEvents _frageneral_1 As System.Windows.Forms.GroupBox
    Public WithEvents txtUserSDOF_0 As System.Windows.Forms.TextBox
    Public WithEvents txtUserSDOF_1 As System.Windows.Forms.TextBox
    Public WithEvents txtUserSDOF_2 As System.Windows.Forms.TextBox
    Public WithEvents txtUserSDOF_3 As System.Windows.Forms.TextBox
    Public WithEvents txtUserSDOF_4 As System.Windows.Forms.TextBox
	Public WithEvents cmdUserSDOF As System.Windows.Forms.Button
	Public WithEvents txtUserSDOF_5 As System.Windows.Forms.TextBox
	Public WithEvents _lblUserSDOF_0 As System.Windows.Forms.Label
	Public WithEvents _lblUserSDOF_1 As System.Windows.Forms.Label
#End Region 
End Class
