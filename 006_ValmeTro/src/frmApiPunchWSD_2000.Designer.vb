<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmApiPunchWSD_2000
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
    Public WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileBar As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpProg As System.Windows.Forms.ToolStripMenuItem
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuPrintMSWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents optUnitsSI As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
#End Region 
    Private mChordFy As Double
    Private mChordD As Double
    Private mChordT As Double
    Private mChordFut As Double
    Private mBraceT As Double
    Private mBraceD As Double
    Private mBraceFy As Double
    Private mOverlapAllowP As Double
    Private mOverlapL1 As Double
    Private mOverlap As Double
    Private mOverlapL2 As Double
    Private mBraceAxPerp As Double
    Private mBeta As Double
    Private mGap As Double
    Private mTheta As Double
    Private mTau As Double
    Private mGamma As Double
    Private mJointType As String
    Private mChordMip As Double
    Private mChordAx As Double
    Private mChordMop As Double
    Private mBraceMip As Double
    Private mBraceAx As Double
    Private mBraceMop As Double
    Private mBracefip As Double
    Private mBracefa As Double
    Private mBracefop As Double
    Private mChordfop As Double
    Private mChordfa As Double
    Private mChordfip As Double
    Private mChord_A As Double
    Private mChordFmin As Double
    Private mQfip As Double
    Private mQfax As Double
    Private mQfop As Double
    Private mQqip As Double
    Private mQqax As Double
    Private mQqop As Double
    Private mQuip As Double
    Private mQuax As Double
    Private mQuop As Double
    Private mvpip As Double
    Private mvpAx As Double
    Private mvpop As Double
    Private mvpaip As Double
    Private mvpaAx As Double
    Private mvpaop As Double
    Private mAllow_SF As Double
    Private mIR5 As Double
    Private mIR3 As Double
    Private mIR1 As Double
    Private mIR2 As Double
    Private mIR4 As Double
    Private mIR_Olap As Double
    Private mAppName As String
    Private mVersion As String
    Private mVersionDate As String
    Private mAppAboutMessage As String
    Private mRegisteredUser As String
    Private mHelpFile As String
    Private mChordTension As Boolean
    Private mUserSetA As Short
    Private mFromXchord As Boolean
    Friend WithEvents m_MruList As cMruList
    Private mUnits As String
    Private mcvL As Double
    Private mcvA As Double
    Private mcvP As Double
    Private mcvF As Double
    Private mcvM As Double
    Private mobjWord As Object
    Private mobjDoc As Object
    Private Const mPi As Double = 3.14159265
    Private mIsPrintPreview As Boolean
    Private IsInitializing As Boolean = False
End Class
