<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApiPunchLRFD_1
	Inherits System.Windows.Forms.Form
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
Public WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
Public WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
Public WithEvents _mnuFile_3 As System.Windows.Forms.ToolStripSeparator
Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
Public WithEvents mnuHelpUTS As System.Windows.Forms.ToolStripMenuItem
Public dlgSave As System.Windows.Forms.SaveFileDialog
Friend WithEvents optJointOverlapped As System.Windows.Forms.RadioButton
Friend WithEvents optJointSimple As System.Windows.Forms.RadioButton
Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
Friend WithEvents optJoint_Xwo As System.Windows.Forms.RadioButton
Friend WithEvents optJoint_TY As System.Windows.Forms.RadioButton
Friend WithEvents optJoint_K As System.Windows.Forms.RadioButton
Friend WithEvents optJoint_Xwith As System.Windows.Forms.RadioButton
Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
Friend WithEvents mnuRecentFiles As System.Windows.Forms.ToolStripMenuItem
Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
Friend WithEvents mnuMSWord As System.Windows.Forms.ToolStripMenuItem
Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
#End Region
Private mChordFy As Double
Private mChordD As Double
Private mChordT As Double
Private mChordFut As Double
Private mBraceT As Double
Private mBraceD As Double
Private mBraceFy As Double
Private mBeta As Double
Private mGap As Double
Private mTheta As Double
Private mTau As Double
Private mGamma As Double
Private mJointType As String
Private mOverlap As Boolean
Private mOverlapL2 As Double
Private mOverlapL1 As Double
Private mOverLapLcirc As Double
Private mOlap_tw As Double
Private mOlap_cap_P As Double
Private mChordMip As Double
Private mChordAx As Double
Private mChordMop As Double
Private mBraceMop As Double
Private mBraceAx As Double
Private mBraceMip As Double
Private mBraceAx_perp As Double
Private mChordfip As Double
Private mChordfa As Double
Private mChordfop As Double
Private mChord_A As Double
Private mBracefip As Double
Private mBracefa As Double
Private mBracefop As Double
Private mChordFmin As Double
Private mPhi_q As Double
Private mPhi_j_ip As Double
Private mPhi_j_ax As Double
Private mPhi_j_op As Double
Private mPhi_sh As Double
Private mQuip As Double
Private mQfop As Double
Private mQfax As Double
Private mQfip As Double
Private mQuax As Double
Private mQuop As Double
Private mQbeta As Double
Private mQgap As Double
Private mMuj_ip As Double
Private mPuj_ax As Double
Private mMuj_op As Double
Private mIR5 As Double
Private mIR5_1 As Double
Private mIR3 As Double
Private mIR1 As Double
Private mIR2 As Double
Private mIR4 As Double
Private mIR5_2 As Double
Private ir_olap As Double
Private mflagFut As Boolean
Private mChordTension As Boolean
Private mVersionDate As String
Private mAppName As String
Private mVersion As String
Private mAppAboutMessage As String
Private mRegisteredUser As String
Private mHelpFile As String
Private mUserSetA As Boolean
Private mFromXchord As Boolean
Private mobjWord As Object
Private mobjDoc As Object
Private mUnits As String
Private mcvL As Double
Private mcvA As Double
Private mcvP As Double
Private mcvF As Double
Private mcvM As Double
Private Const mPi As Double = 3.14159265
Private mIsPrintPreview As Boolean
Private IsInitializing As Boolean
End Class
