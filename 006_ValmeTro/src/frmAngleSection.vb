' Declares a Windows Forms window whose fields cover menu, print, file dialog, tab, list, text and
' label controls, plus private state for a code-check object, a section object, loads, allowable
' stresses, units and application details. The constructor brackets InitializeComponent with the
' IsInitializing flag, and Dispose releases the component container before the base form cleans
' up. Option Strict Off lets the mixed Single and Double fields be assigned to each other without
' explicit conversions.
Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAngleSection
	Inherits System.Windows.Forms.Form

	Public Sub New()
		' IsInitializing is True only while InitializeComponent runs and reads False once the
		' constructor returns, so code that checks it during that call can tell construction apart
		' from later changes.
		IsInitializing = True
		InitializeComponent()
		IsInitializing = False
	End Sub

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Owned components are disposed only on an explicit Dispose call (Disposing True), not on
		' the finalizer path, where those managed objects may already have been finalized.
		If Disposing Then
			' The container can stay Nothing when the form owns no container-held components, so
			' it is checked before use.
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		' The base form is disposed in both cases, so its window handle and child controls are
		' released even when Disposing is False.
		MyBase.Dispose(Disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Fields without WithEvents, such as this tooltip and the open-file dialog, cannot be wired to
	''' handlers through Handles clauses.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public CMDialog1Open As System.Windows.Forms.OpenFileDialog
	Public WithEvents txtOut As System.Windows.Forms.TextBox
	Public WithEvents lblPassFail_32 As System.Windows.Forms.Label
	Public WithEvents lblPassFail_31 As System.Windows.Forms.Label
	Public WithEvents lblOut_58 As System.Windows.Forms.Label
	Public WithEvents lblOut_50 As System.Windows.Forms.Label
	Public WithEvents lblOut_65 As System.Windows.Forms.Label
	Public WithEvents lblOut_64 As System.Windows.Forms.Label
	Public WithEvents lblOut_63 As System.Windows.Forms.Label
	Public WithEvents lblOut_62 As System.Windows.Forms.Label
	Public WithEvents lblOut_61 As System.Windows.Forms.Label
	Public WithEvents lblOut_60 As System.Windows.Forms.Label
	''' <summary>
	''' Friend fields are reachable only inside this assembly, unlike the Public control fields
	''' above.
	''' </summary>
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents cmdViewCalcs As System.Windows.Forms.Button
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents lstSections As System.Windows.Forms.ListBox
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem

	Private mLoadingTheForm As Boolean

#Region "ValmeTro Code"

	Private mA As CAngleCodeCheck 'code check object
	Private mS As cSectionAngle
	'Flags to control which code checks are run.

	Private mCodeCheckToAISC_WSD As Boolean
	Private mCodeCheckToAISC_LRFD As Boolean 'Controls LRFD interaction
	Private mfax As Double
	'*****

	Private mFbmax As Double
	Private mfbvv1 As Double
	Private mfbuu1 As Double
	Private mfbuu2 As Double
	Private mfbvv2 As Double
	Private mfvShear As Double


	'Variables used for Green Book Calcs
	Private mGrade As String
	''' <summary>
	''' These inputs are Single while the derived stresses are Double, so with Option Strict Off a
	''' Double result stored here is narrowed silently to single precision.
	''' </summary>
	Private mCmu As Single
	Private mFy As Single
	Private mCb As Single
	Private mCmv As Single
	Private mLu As Single
	Private mLb As Single
	'**************************************
	Private mLv As Single

	Private mASF As Single

	'Set up output variables
	Private mMy As Double
	Private mPax As Double
	Private mMx As Double
	Private mFv As Double

	Private mMuu As Double
	Private mMvv As Double


	Private mFacAllow As Double
	Private mFatAllow As Double
	Private mFvShearAllow As Double
	Private mFbtAllow As Double
	Private mFbc1LBK As Double
	Private mFbc2LBK As Double
	Private mFbc1LTB As Double
	Private mFbc2LTB As Double
	Private mFbcuu1Allow As Double
	Private mFbcuu2Allow As Double
	Private mFbcvv1Allow As Double ' Allowable tension bending stress based on yeilding in the inner edge, Fby
	Private mFbcvv2Allow As Double
	Private mFbc1Allow As Double
	Private mFbc2Allow As Double
	Private mFb1Allow As Double
	Private mFb2Allow As Double
	Private mFob1 As Double
	Private mFob2 As Double
	Private mFbc1vvAllow As Double
	Private mFbc2vvAllow As Double

	'Units
	Private mUnits As String

	'Labeling of output variables 'see Initialization for explanation
	Private mcvL As Single
	Private mcvA As Single
	Private mcvP As Single
	Private mcvF As Single
	Private mcvM As Single

	'Section properties array

	Private mIR() As Single

	''' <summary>
	''' A four-decimal rounding of pi, so results computed with it differ slightly from those using
	''' Math.PI.
	''' </summary>
	Private Const mPi As Double = 3.1416

	''' <summary>
	''' Declared without bounds, this array stays Nothing until it is ReDim'd or assigned, and
	''' indexing it before then throws a NullReferenceException.
	''' </summary>
	Private mProp(,) As Double


	'Declare section ID strings
	Private mSectionID As String
	''' <summary>
	''' Like mProp, this string array holds nothing until it is sized or assigned.
	''' </summary>
	Private mSectID() As String
	Private mUserSection As Boolean
	Private mUserSetFy As Boolean


	'section variables
	'*****************************************************************************************
	Private IsInitializing As Boolean


	Private mSectionsFileName As String
	Private mAppVersionDate As String
	Private mRegisteredUser As String
	Private mAppName As String
	Private mAppVersion As String
	Private mAppAboutMessage As String
	Private mHelpFile As String

#End Region

End Class
