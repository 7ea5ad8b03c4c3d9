' Declares the controls and the private working state of a Windows form, as one part of a partial
' class. Option Strict On forbids implicit narrowing conversions and late binding, so every
' narrowing conversion in this class must be written out.
Option Strict On
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmNorsokPunch
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Public rather than WithEvents, so these cannot be wired with Handles clauses; handling their
	''' events needs AddHandler.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public dlgOpen As System.Windows.Forms.OpenFileDialog
	Public dlgSave As System.Windows.Forms.SaveFileDialog
	''' <summary>
	''' WithEvents lets methods of this class handle these controls' events through Handles clauses,
	''' and reassigning a field moves those handlers to the new object.
	''' </summary>
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents mnuPrintMSWord As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuMRU As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents cmdHelp_Mip As System.Windows.Forms.Button

	''' <summary>
	''' Dim at class level makes these private to the form; until assigned, Doubles read 0, Booleans
	''' False and Strings Nothing.
	''' </summary>
	Dim mChordFy As Double
	Dim mChordD As Double
	Dim mChordT As Double
	Dim mChordFut As Double
	Dim mBraceT As Double
	Dim mBraceD As Double
	Dim mBraceFy As Double
	Dim mChordCanL As Double
	Dim mChordTcan As Double 'can thickness
	Dim mChordTnom As Double
	Dim mHaveChordCan As Boolean
	Dim mTheta As Double
	Dim mGap As Double
	Dim mBeta As Double
	Dim mTau As Double
	Dim mGamma As Double
	Dim mLength As Double
	Dim mJointType As String
	Dim mBetaInvalid As Boolean
	Dim mGammaInvalid As Boolean
	Dim mThetaInvalid As Boolean
	Dim mChordMip As Double
	Dim mChordAx As Double
	Dim mChordMop As Double
	Dim mBraceMop As Double
	Dim mBraceAx As Double
	Dim mBraceMip As Double
	Dim mBraceAx_perp As Double
	Dim mMysd As Double
	Dim mNsd As Double
	Dim mMzsd As Double
	Dim mChordfip As Double
	Dim mChordfa As Double
	Dim mChordfop As Double
	Dim mChord_A As Double '18022014
	Dim mBracefip As Double
	Dim mBracefa As Double
	Dim mBracefop As Double
	Dim mChordFmin As Double
	Dim mQuip As Double
	Dim _utilisationTension As Double
	Dim _utilisationCompression As Double
	Dim mQuop As Double
	Dim _qGap As Double
	Dim _qBeta As Double
	Dim _qFaxial As Double
	Dim _qFaxialTension As Double
	Dim _qFaceInPlane As Double
	Dim _qFaceOutOfPlane As Double
	Dim mMrd_ip As Double
	Dim mNrd_T As Double
	Dim mNrd_C As Double
	Dim mMrd_op As Double
	Dim mGammaMat As Double
	Dim mCanFactor As Double
	Dim _interactionRatioChordA As Double
	Dim _interactionRatioChordB As Double
	Dim _interactionRatioThree As Double
	Dim _interactionRatioOne As Double
	Dim _interactionRatioTwo As Double
	Dim _interactionRatioFour As Double
	Dim _interactionRatioBrace As Double
	Dim ir_olap As Double 'ratio on intersection force in chord for overlap
	Dim mflagFut As Boolean
	Dim mTitle As String

	''' <summary>
	''' Typed as Object, so under Option Strict On their members cannot be called directly; a cast
	''' or a reflection-style call is needed.
	''' </summary>
	Dim mobjWord As Object
	Dim mobjDoc As Object


	'===========================================
	' Help/About Details
	'
	' About form module for the application
	'===========================================
	Dim mVersionDate As String
	Dim mAppName As String
	Dim mVersion As String
	Dim mAppAboutMessage As String
	Dim mHelpFile As String

	'Member variables
	Dim mUserSetA As Boolean
	Dim mCalcDetails As String
	''' <summary>
	''' Integer constants widen to Double when mixed with Double fields, so formulas can use them
	''' without casts.
	''' </summary>
	Private Const mE_Young As Integer = 210000 'in N/mm^2
	Private Const mGshear As Integer = 80000 'shear modulus
	''' <summary>
	''' Rounded to eight decimal places, so results using it differ slightly from those using
	''' Math.PI.
	''' </summary>
	Private Const mPi As Double = 3.14159265
	Dim mFooter2 As String '2nd line of footers - contains dates + project title

	Dim mFooter1 As String 'For Output Page - file name + page number
	Dim mFooter3 As String 'For Calc Details

End Class
