' Declares the state and the designer-built controls of a Windows Forms window. Single and Double
' fields hold chord, brace and joint values, alongside text fields, Object-typed Word handles,
' menu items, file dialogs and print dialogs. The constructor creates the controls through
' InitializeComponent. Dispose releases the designer's component container before handing disposal
' to the base Form. Option Strict Off is what allows members of the Object-typed fields to be
' called through late binding.
Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmApiPunchWSD_2014
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' These inputs are Single while the results further down are Double, so any arithmetic mixing
    ''' the two widens the Single operand to Double.
    ''' </summary>
    Private mChordFy As Single
    Private mChordD As Single
    Private mChordT As Single
    Private mChordFut As Single
    Private mBraceT As Single
    Private mBraceD As Single
    Private mBraceFy As Single
    Private mChordCanL As Single
    Private mChordTcan As Single
    Private mChordTnom As Single

    Private mHaveChordCan As Boolean
    Private mTheta As Single
    Private mGap As Single
    Private mBeta As Single
    Private mTau As Single
    Private mGamma As Single
    Private mLength As Single
    Private mJointType As String
    Private mBetaInvalid As Boolean
    Private mGammaInvalid As Boolean
    Private mThetaInvalid As Boolean

    ''' <summary>
    ''' Declared Double, so expressions that combine them with the Single fields above evaluate in
    ''' Double precision.
    ''' </summary>
    Private mChordMip As Double
    Private mChordAx As Double
    Private mChordMop As Double
    Private mBraceMop As Double
    Private mBraceAx As Double
    Private mBraceMip As Double
    Private mBraceAx_perp As Double
    Private mAllowSF As Double
    Private mSF_ASF As Double
    Private mChordfip As Double
    Private mChordfa As Double
    Private mChordfop As Double
    Private mChord_A As Double

    Private mBracefip As Double
    Private mBracefa As Double
    Private mBracefop As Double

    Private mChordFmin As Double
    Private mChordPy As Double
    Private mChordMp As Double

    Private mQuip As Double
    Private mQuT As Double
    Private mQuC As Double
    Private mQuop As Double
    Private mQgap As Double
    Private mQbeta As Double
    Private mQfmom As Double
    Private mQfax As Double
    Private mMa_ip As Double
    Private mPa_T As Double
    Private mPa_C As Double
    Private mMa_op As Double
    Private mCanFactor As Double


    Private mIR2 As Double
    Private mIR1 As Double
    Private mIR3 As Double
    Private ir5 As Double
    Private ir5_1 As Double
    Private ir4 As Double
    Private ir5_2 As Double
    Private ir_olap As Double
    Private mflagFut As Boolean

    Private mUnits As String
    Private mcvL As Double
    Private mcvA As Double
    Private mcvP As Double
    Private mcvF As Double
    Private mcvM As Double

    ''' <summary>
    ''' The gamma and theta strings are Latin-extended code points (ɣ, Ɵ), not the Greek letters γ
    ''' and θ, so a search for the Greek forms will not find them.
    ''' </summary>
    Private mchrtau As String = "τ"
    Private mchrBeta As String = "β"
    Private mchrGamma As String = "ɣ"
    Private mchrTheta As String = "Ɵ"


    ''' <summary>
    ''' Typed as Object, so every member call made on these fields is resolved at run time through
    ''' late binding.
    ''' </summary>
    Private mobjWord As Object
    Private mobjDoc As Object

    Private mVersionDate As String

    Private mAppName As String

    Private mVersion As String

    Private mAppAboutMessage As String

    Private mRegisteredUser As String
    Private mHelpFile As String
    Private mUserSetA As Boolean

    ''' <summary>
    ''' A class-level Dim is Private, exactly like its neighbours.
    ''' </summary>
    Dim mCalcDetails As String
    ''' <summary>
    ''' Math.PI is 3.14159265358979, so results computed with this constant differ from it by about
    ''' 3.6e-9 relative to pi.
    ''' </summary>
    Private Const mPi As Double = 3.14159265
    Private mIsPrintPreview As Boolean
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' MyBase.New must run first, and InitializeComponent then assigns every control field declared
    ''' below.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call, so the component container is
        ' released only then, while MyBase.Dispose always runs.
        If Disposing Then
            ' The container stays Nothing when the designer created no components needing one.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Because these are WithEvents, any Handles clauses bound to a field attach when
    ''' InitializeComponent assigns it.
    ''' </summary>
    Public WithEvents mnuFileOpen As ToolStripMenuItem
    Public WithEvents mnuFileSave As ToolStripMenuItem
    Public WithEvents _mnuFile_3 As ToolStripSeparator
    Public WithEvents mnuFileExit As ToolStripMenuItem
    Public WithEvents mnuFileM As ToolStripMenuItem
    Public WithEvents mnuPrint As ToolStripMenuItem
    Public WithEvents mnuPrintPreview As ToolStripMenuItem
    Public WithEvents mnuPrintOutputM As ToolStripMenuItem
    Public WithEvents mnuExit As ToolStripMenuItem
    Public WithEvents mnuHelp As ToolStripMenuItem
    Public WithEvents mnuHelpProg As ToolStripMenuItem
    Public WithEvents _mnuHelp_4 As ToolStripSeparator
    Public WithEvents mnuHelpAbout As ToolStripMenuItem
    ''' <summary>
    ''' Plain fields without WithEvents, so their events can only be wired with AddHandler.
    ''' </summary>
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents mnuPrintMSWord As ToolStripMenuItem
    Friend WithEvents Label9 As Label
#End Region 
End Class
