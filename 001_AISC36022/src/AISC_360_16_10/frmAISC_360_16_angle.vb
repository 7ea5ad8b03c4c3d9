Imports UserDataCs
Namespace AISC_360_16_10
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAISC_360_16_angle
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdHelpMoments As Button
    Friend WithEvents mnuHelp As ToolStripMenuItem

	''' <summary>
	''' True only while InitializeComponent runs inside the constructor and False once it returns.
	''' Control events raised during designer setup can therefore be told apart from later user
	''' changes.
	''' </summary>
	Private IsInitializing As Boolean

#Region " Class-wide variables "
    Private mS As cSectionAngle                 'class variable for section selected
	Private mA As cAISC_360_16_angle					'class variable for calculator

	''' <summary>
	''' A Double field starts at 0 until a grade or a user value sets it. Any strength computed
	''' before then is zero.
	''' </summary>
	Private mFy As Double						'specified minimum yield stress (Fy)
	Private mGrade As String					'steel grade
	''' <summary>
	''' Starts False, so Fy comes from the selected grade unless the user types a value.
	''' </summary>
	Private mIsUserFy As Boolean = False		'flag set to True if user enters a value of Fy

	''' <summary>
	''' Starts on case "a" so an end-connection case is always selected before any input is read.
	''' </summary>
	Private mE5_case As String = "a"			'end connection case selection
	Private mE5_IsShortlegConnection As Boolean = False	'short leg connected
	Private mE5_L1 As Double					'length of connected leg
	Private mE5_L2 As Double					'length of unconnected leg

	Private mF10_LTBcase As Short			'flags top flange side of member for lateral-torsional buckling
	''' <summary>
	''' These are the only three values meant for mF10_LTBcase. Code that branches on them should
	''' handle each one, not rely on the numbers themselves.
	''' </summary>
	Private Const conLTB_continuous As Short = 0
	Private Const conLTB_maxM As Short = 1
	Private Const conLTB_none As Short = 2
	Private mF10_Cb As Double				'lateral-torsional buckling modification factor
	Private mF10_L As Double				'length between points lateral-torsional buckling

	''' <summary>
	''' Starts as "LRFD", so a run with no method chosen uses that method.
	''' </summary>
	Private mDesignMethod As String = "LRFD" 'holds the user selected design method

#Region " Required member loads "
	Private mTitle As String = "Single angles - AISC 360-16 ASD"
	Private mPax As Double
	Private mMxx As Double
	Private mMyy As Double
	Private mMtorsion As Double
	Private mFvv_X As Double
	Private mFvv_Y As Double
	Private mMuu As Double
	Private mMvv As Double
#End Region

	Private mUnits As String
	Private mcvL As Single
	Private mcvA As Single
	Private mcvP As Single
	Private mcvF As Single
	Private mcvM As Single

	''' <summary>
	''' Unsized until results are produced. Check for Nothing before indexing.
	''' </summary>
	Private mIR() As Single					'array for interaction ratio results

#Region " Variables for database of steel sections "
	''' <summary>
	''' Declared without bounds, so it is Nothing until first sized. Any read before that throws
	''' rather than returning zeros.
	''' </summary>
	Private mProp(,) As Double		'array to hold section properties
	Private mSectID() As String	'array to hold section ids, e.g. W14X90
	Private mSectionID As String	'set to the current section
	Private mIsUserSection As Boolean	'true if user creates a section, false otherwise

	Private mSectionData As String	'section properties in a string for callback
#End Region

	''' <summary>
	''' A Visual Basic Collection indexes from 1, not 0, and this field is Nothing until created.
	''' </summary>
	Private mcMessages As Collection

	Private mAppVersionDate As String
	Private mLoadingTheForm As Boolean
	Private mSectionsFileName As String
	Private mRegisteredUser As String

	''' <summary>
	''' These are built from Unicode code points so the source file needs no non-ASCII characters.
	''' The text stays correct whatever encoding the file is saved in.
	''' </summary>
	Private mchrGamma As String = ChrW(611)
	Private mchrLambda As String = ChrW(955)
	Private mchrOmega As String = ChrW(937)
	Private mchrDelta As String = ChrW(916)
	Private mchrTheta As String = ChrW(415)
	Private mchrBeta As String = ChrW(946)
#End Region

#Region " Properties "
	''' <summary>
	''' These hold list positions. They should stay within the item count of their lists, or -1 for
	''' no selection.
	''' </summary>
	Private mcboSectionsIndex As Integer
	Private mlstSectionsSelectedIndex As Integer
#End Region

#Region " Constructor, destructors "
	'----------------------------------------------------------------------------
	' frmAISC_360_angle
	'----------------------------------------------------------------------------
	Public Sub New()
		' The base Form must exist before any control is created or added to it.
		MyBase.New()

		' This call is required by the Windows Form Designer.
		IsInitializing = True
		InitializeComponent()
		' The flag is cleared only after InitializeComponent completes. Moving this line above
		' that call would let setup events look like user input.
		IsInitializing = False
	End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Form dispose even if disposing the component container
        ' throws. Without it, the window handle and controls would be left to the finalizer.
        Try
            ' Managed components are released only on an explicit Dispose. On the finalizer path
            ' (disposing False) other managed objects may already be collected and must not be
            ' touched. The Nothing check covers a form with no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region
End Class
End Namespace
