Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Private mStressFactors As Double(,) = New Double(3, 2) {}
	Private mSelectedShape As String = "ALL"
	Private mReverseOrder As Boolean = False
	Private mchrGamma As String = "ɣ"
	Private mchrPhi As String = "Φ"
	Private mchrMu As String = "μ"
	Private mchrBeta As String = "β"
	Private mchrSigma As String = "σ"
	Private mchrTau As String = "τ"

	<Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitialising = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitialising = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents mnuBar As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintOutputM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents cmdDefinitions As System.Windows.Forms.Button
	Public WithEvents picBeam As System.Windows.Forms.PictureBox
	Public WithEvents cmdUserSection As System.Windows.Forms.Button
	Public WithEvents lstWarnings As System.Windows.Forms.ListBox
	Public WithEvents lstErrors As System.Windows.Forms.ListBox
	Public WithEvents cmdViewCalcDetails As System.Windows.Forms.Button
	Public WithEvents txtSpan2_K_LTB As System.Windows.Forms.TextBox
	Public WithEvents optWelded As System.Windows.Forms.RadioButton
	Public WithEvents optRolled As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents txtEndStopDistance As System.Windows.Forms.TextBox
	Public WithEvents optFlangeTaper As System.Windows.Forms.RadioButton
	Public WithEvents optFlangeParallel As System.Windows.Forms.RadioButton
	Public WithEvents fraFlanges As System.Windows.Forms.GroupBox
	Public WithEvents lstSections As System.Windows.Forms.ListBox
	Public WithEvents Combo_sect As System.Windows.Forms.ComboBox
	Public WithEvents txtSpan1 As System.Windows.Forms.TextBox
	Public WithEvents txtSpan2 As System.Windows.Forms.TextBox
	Public WithEvents txtSpan1_K_LTB As System.Windows.Forms.TextBox
	Public WithEvents chkEndStop As System.Windows.Forms.CheckBox
	Public WithEvents picSpanCant As System.Windows.Forms.PictureBox
	Public WithEvents picSpanSS As System.Windows.Forms.PictureBox
	Public WithEvents optSpanSimple As System.Windows.Forms.RadioButton
	Public WithEvents optSpanCantilever As System.Windows.Forms.RadioButton
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.Panel
	Public WithEvents txtFy As System.Windows.Forms.TextBox
	Public WithEvents txtWheelDistance As System.Windows.Forms.TextBox
	Public WithEvents txtHoistVelocity As System.Windows.Forms.TextBox
	Public WithEvents cboHoistClass As System.Windows.Forms.ComboBox
	Public WithEvents txtWheelCentres As System.Windows.Forms.TextBox
	Public WithEvents txtTrolleyWeight As System.Windows.Forms.TextBox
	Public WithEvents txtSWL As System.Windows.Forms.TextBox
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents lblSection As System.Windows.Forms.Label
	Public WithEvents lblNotes As System.Windows.Forms.Label
	Public WithEvents lblPassFail_7_5_2 As System.Windows.Forms.Label
#End Region 
	
End Class
