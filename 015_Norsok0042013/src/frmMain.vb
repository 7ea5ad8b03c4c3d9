' Declares the state of the main window as one part of a partial Windows Forms class, with no
' logic of its own. Controls are held as fields so that other parts of the class can build and use
' them. Members declared WithEvents can have handlers attached with Handles clauses. The plain Dim
' fields are private to the class and hold values that its other parts read and write. Option
' Strict Off lets the Object-typed fields be called late-bound, with member lookup done at run
' time.
Option Strict Off
Option Explicit On

Imports SecureOnCloudClient
Imports LicenceVB_DLL
Imports Norsok004_2013.CBSSectionProperties

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' These fields are Public and not WithEvents, so no Handles clause can attach to their events;
    ''' any handlers must be added with AddHandler.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' WithEvents lets event handlers elsewhere in the class bind to this dialog and the controls
    ''' below with a Handles clause.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuPrintMSWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMRU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdShape_reverse As System.Windows.Forms.Button
    Friend WithEvents cmdShape_All As System.Windows.Forms.Button
    Friend WithEvents cmdShape_CHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_RHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_C As System.Windows.Forms.Button
    Friend WithEvents cmdShape_I As System.Windows.Forms.Button
    Friend WithEvents cmdContinuousBeam As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxLoads As System.Windows.Forms.GroupBox
    Friend WithEvents optALS_SLS As System.Windows.Forms.RadioButton
    Friend WithEvents optULS As System.Windows.Forms.RadioButton
    Friend WithEvents cmdHelpGammaFactors As System.Windows.Forms.Button
    Friend WithEvents GroupClause6322 As System.Windows.Forms.GroupBox
    Friend WithEvents opt6322_4_off As System.Windows.Forms.RadioButton
    Friend WithEvents opt6322_4_on As System.Windows.Forms.RadioButton
    Friend WithEvents GroupClause6312 As System.Windows.Forms.GroupBox
    Friend WithEvents opt6312_4_off As System.Windows.Forms.RadioButton
    Friend WithEvents opt6312_4_on As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' A class-level Dim is private to frmMain, and a Boolean starts as False until code sets it.
    ''' </summary>
    Dim IsInitialising As Boolean

    Dim mTitle As String

    Dim mLoadingForm As Boolean
    Dim mKeyInputError As Boolean

    ''' <summary>
    ''' It is Nothing until assigned, so any member access before assignment throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim _section As cSectionProperties
    ''' <summary>
    ''' Typed as Object, so calls made through it are resolved at run time, which Option Strict Off
    ''' permits; a member that does not exist fails only when the call runs.
    ''' </summary>
    Dim mCrun As Object
    Dim mHaveClassInputError As Boolean
    Dim mNewSection As Boolean


    Dim mUserDataFile As Boolean
    Dim mSteelThicknesscode As String
    Dim mIsUserSection As Boolean
    Dim mUserSectionCancelled As Boolean

    Dim mIsUserFy As Boolean

    ''' <summary>
    ''' Every Double field here starts at 0 until it is assigned.
    ''' </summary>
    Dim mFy As Double
    Dim mGrade As String

    Dim mCmLT As Double
    Dim mCmy As Double
    Dim mCmz As Double
    Dim mC1LTB As Double
    Dim mC2LTB As Double
    Dim _kcLtb As Double
    Dim mkLTB As Double
    Dim mCmy_N As Double
    Dim mCmz_N As Double

    Dim mLoadUnits As String
    ''' <summary>
    ''' Like mCrun, this is an Object, so whatever is stored in it is boxed and read back through
    ''' late binding.
    ''' </summary>
    Dim mAllowableStress As Object
    Dim mRolled As Boolean
    Dim mWelded As Boolean
    Dim mLb As Double
    Dim mLcolMajor As Double
    Dim mLcolMinor As Double
    Dim mLcolTorFlex As Double
    Dim mNsd As Double
    Dim mMysd As Double
    Dim mMzsd As Double
    Dim mMtsd As Double
    Dim mVsd As Double
    Dim mVyEd As Double

    Dim mGammaM0 As Double
    Dim mGammaM1 As Double
    Dim mNeta As Double

    Dim mAlphaLT_a As Double
    Dim mAlphaLT_b As Double
    Dim mAlphaLT_c As Double
    Dim mAlphaLT_d As Double

    Dim mGammaM5 As Double
    Dim mGammaM As Double
    Dim mGammaMj As Double
    Dim mPsiVec As Double

    Dim mCalcDetails As String

    Dim mWebStiffCentres As Double
    Dim mHydroPressure As Double
    Dim mHydroCapForceInNsd As Boolean
    Dim mHydroCapForce As Double
    Dim mApplyHydro As Boolean


    'Web transverse  stiffener
    Dim mRingSpacing As Double
    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string.
    ''' </summary>
    Dim mRingType As String
    Dim mRingTf As Double
    Dim mRingtw As Double
    Dim mRingWebD As Double
    Dim mRingBf As Double


    Dim mAppName As String
    Dim mAppVersion As String
    Dim mAppVersionDate As String
    Dim mAppAboutMessage As String
    Dim mAppHelpFileName As String

    Dim mRegisteredUser As String
    Dim mAppHomeDirectory As String


#Region "Licence and Setting stuff"

    ''' <summary>
    ''' It is Nothing until an instance is created and assigned, and it has no WithEvents, so its
    ''' events can only be handled through AddHandler.
    ''' </summary>
    Dim mClient As SOCClient
    Dim mLicenceDataFileName As String

#End Region

End Class
