' Holds the designer-created controls and the form-level state shared by the rest of this form
' class. That state covers chord and brace dimensions and yield values, joint geometry ratios with
' flags marking them invalid, applied forces and moments, derived stresses and Q factors,
' capacities, design resistances, partial factors, ratios and a calculation-details string.
' Nothing here runs any logic: each field keeps its last value between the methods that fill and
' read it until it is overwritten.
Option Strict Off
Option Explicit On
Imports ExtendedRichTextBox
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports UserData
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmJointPunch1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Fields declared WithEvents can be named in Handles clauses, so handlers bind to these
    ''' controls and menu items as soon as the field is assigned; ToolTip1 and the two file dialogs
    ''' above are plain fields and cannot be used that way.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMRU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuResistanceFactors As System.Windows.Forms.ToolStripMenuItem

    Dim mChordD As Double
    Dim mChordT As Double
    Dim mChordFy As Double
    Dim mBraceD As Double
    Dim mBraceT As Double
    Dim mBraceFy As Double
    Dim mChordTcan As Double
    Dim mChordCanL As Double
    Dim mChordTnom As Double
    Dim mHaveChordCan As Boolean
    Dim mTheta As Double
    Dim mGap As Double
    Dim mBeta As Double
    Dim mTau As Double
    Dim mGamma As Double
    Dim mJointType As String
    ''' <summary>
    ''' These flags are ordinary fields that start as False and keep whatever an earlier calculation
    ''' set until some method assigns them again.
    ''' </summary>
    Dim mBetaInvalid As Boolean
    Dim mGammaInvalid As Boolean
    Dim mThetaInvalid As Boolean
    Dim mChordPc As Double
    Dim mChordMcip As Double
    Dim mChordMcop As Double
    Dim mBracePb As Double
    Dim mBraceMbipb As Double
    Dim mBraceMbopb As Double
    Dim mUbrace As Double
    Dim mGammaZj As Double
    Dim mPy As Double
    Dim mMp_ipb As Double
    Dim mMp_opb As Double
    Dim mChordfa As Double
    Dim mChordfip As Double
    Dim mChordfop As Double
    Dim mBracefa As Double
    Dim mBracefip As Double
    Dim mBracefop As Double
    Dim mChordFmin As Double
    Dim mQuT As Double '   Chord plastification factor function of load type
    Dim mQuC As Double '   Chord plastification factor function of load type
    Dim mQuip As Double '  SCF function of load type
    Dim mQuop As Double '  SCF function of load type
    Dim mQgap As Double
    Dim mQbeta As Double
    Dim mQfax As Double
    Dim mQfip As Double
    Dim mQfop As Double
    Dim mChord_qA_ax As Double
    Dim mChord_qA_m As Double
    Dim mPuj_T As Double
    Dim mPuj_C As Double
    Dim mMuj_ip As Double
    Dim mMuj_op As Double
    Dim mPd_T As Double
    Dim mPd_C As Double
    Dim mMd_ipb As Double
    Dim mMd_opb As Double
    Dim mGammaRj As Double
    Dim mGammaRq As Double
    Dim mCanFactor As Double


    Dim mIR1 As Double
    Dim mIR2 As Double
    Dim mIR3 As Double
    Dim mIR14_3_12 As Double
    Dim mIR14_3_13 As Double

    Dim mflagFut As Boolean
    ''' <summary>
    ''' Typed as Object, so every member call on these is late bound, which compiles only because
    ''' Option Strict is Off at the top of the file.
    ''' </summary>
    Dim mobjWord As Object
    Dim mobjDoc As Object

    Dim mAppName As String
    Dim mVersion As String
    Dim mVersionDate As String
    Dim mAppAboutMessage As String
    Dim mHelpFile As String
    Dim mUserSetA As Boolean

    Dim mCalcDetails As String
    ''' <summary>
    ''' With no As clause these constants take the type of their literals, Integer, and are widened
    ''' to Double when they meet Double operands in arithmetic.
    ''' </summary>
    Const mE_Young = 210000
    Const mGshear = 80000
    '
    ' Strings used to display text and symbols from Symbol font

End Class
