' Declares the form's constructor, its disposal routine, its menu, dialog and label controls, and
' the private fields that hold the chord and brace values, other numeric terms, text settings and
' flags the form keeps between calls. The constructor builds the controls, and Dispose releases
' them when the form is closed. Option Strict Off lets the two fields typed Object be used with
' late binding.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmApiPunchWSD_1993
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		' The base Form is set up first, and then InitializeComponent creates and wires the
		' controls declared below.
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True for an explicit Dispose call and False from the finalizer, so the
		' components container is released only in the first case.
		If Disposing Then
			' The components container can be Nothing, so it is checked before Dispose is called
			' on it.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs on both paths, so the form's own resources are always released.
		MyBase.Dispose(Disposing)
	End Sub
#End Region

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' Fields marked WithEvents can back Handles clauses, while ToolTip1, dlgOpen and dlgSave
	''' cannot raise events that way.
	''' </summary>
	Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuFile_3 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuHelp_4 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public dlgOpen As System.Windows.Forms.OpenFileDialog
	Public dlgSave As System.Windows.Forms.SaveFileDialog
	''' <summary>
	''' This item and the other Friend fields below use a narrower access than the Public controls
	''' above.
	''' </summary>
	Friend WithEvents mnuPrintMSWord As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents RecentFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    'This on is a translation to VB.NET from the VB6 with the same name.
    'This Punch file does all the new database import/export formats
    'New Pgm name = APIWSD
    '22NOV07
    'Older files up to release 7.8 will not work with this version updated Nov 2007

    '12/19/2009 updated
    'Transl to .NET July 2010

    Private mChordFy As Double
    ''' <summary>
    ''' Every numeric field starts at 0.0 and the string fields start as Nothing until they are
    ''' assigned.
    ''' </summary>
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
    ''' <summary>
    ''' Unlike the Double values around it, the joint type is held as text.
    ''' </summary>
    Private mJointType As String


    Private mChordMip As Double
    Private mChordAx As Double
    Private mChordMop As Double

    Private mBraceMip As Double
    Private mBraceAx As Double
    Private mBraceMop As Double

    'Forces
    Private mBracefip As Double
    Private mBracefa As Double
    Private mBracefop As Double

    Private mChordfop As Double
    Private mChordfa As Double
    Private mChordfip As Double

    'effective length
    Private mChord_A As Double

    'bending length
    Private mChordFmin As Double

    'stress terms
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

    ''' <summary>
    ''' These Boolean fields start as False.
    ''' </summary>
    Private mChordTension As Boolean
    ''' <summary>
    ''' This Short field holds whole numbers from -32768 to 32767 only.
    ''' </summary>
    Private mUserSetA As Short
    Private mFromXchord As Boolean
    'DECLARATIONS FOR RECENTLY OPENED FILES


    'moved here from module to class

    Private mUnits As String
    Private mcvL As Double
    Private mcvA As Double
    Private mcvP As Double
    Private mcvF As Double
    Private mcvM As Double
    ''' <summary>
    ''' With Option Strict Off, members of these Object fields are resolved at run time, so a wrong
    ''' member name fails only when the call runs.
    ''' </summary>
    Private mobjWord As Object
    Private mobjDoc As Object
    ''' <summary>
    ''' This constant is rounded to eight decimals, so it differs from Math.PI by about 3.6e-9.
    ''' </summary>
    Private Const mPi As Double = 3.14159265
    ''' <summary>
    ''' This flag starts as False.
    ''' </summary>
    Private mIsPrintPreview As Boolean

End Class
