' Declares the designer-generated half of the main form: the controls it hosts and the class-level
' fields that carry input values, design factors and program settings between event handlers. Only
' declarations appear here, so every field starts at its type's default (False, 0 or Nothing)
' until other code of the partial class assigns it.
Option Explicit On
Option Strict On

Imports BS_EN_19902_2007.modDeclarations
Imports BS_EN_19902_2007.general_functions
Imports BS_EN_19902_2007.LateralTorsionalBucklingCurves

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared without WithEvents, so these three components cannot be wired to handlers through
    ''' Handles clauses; any event on them would need AddHandler.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class bind to these controls with Handles
    ''' clauses, and assigning a new object to a field moves those bindings to it.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMRU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdShape_reverse As System.Windows.Forms.Button
    Friend WithEvents cmdShape_All As System.Windows.Forms.Button
    Friend WithEvents cmdShape_CHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_RHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_C As System.Windows.Forms.Button
    Friend WithEvents cmdShape_I As System.Windows.Forms.Button
    Friend WithEvents cmdContinuousBeam As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mnuResistanceFactors As System.Windows.Forms.ToolStripMenuItem

    Private IsInitialising As Boolean

    ' General program variables
    Dim mTitle As String
    Dim mLoadingForm As Boolean
    Dim mKeyInputError As Boolean
    Dim mS As cSectionProperties
    Dim mHaveClassInputError As Boolean
    Dim mUserDataFile As Boolean
    Dim mUserSectionCancelled As Boolean
    Dim mIsUserFy As Boolean
    Dim mFy As Double
    Dim mGrade As String
    Dim mSteelThicknessCode As String

    Dim mCmLT As Double
    Dim mCmy As Double
    Dim mCmz As Double
    Dim mC1LTB As Double
    Dim mC2LTB As Double
    Dim mkcLTB As Double
    Dim mkLTB As Double

    Dim mCmyBSEN19902 As Double
    Dim mCmzBSEN19902 As Double

    Dim mRolled As Boolean
    Dim mWelded As Boolean

    Dim mLb As Double

    Dim mLcolMajor As Double
    Dim mLcolMinor As Double
    Dim mLcolTorFlex As Double

    Dim mNsd As Double
    Dim mMysd As Double
    Dim mMzsd As Double
    Dim mMvtsd As Double
    Dim mVsd As Double
    Dim mVyEd As Double

    Dim mIs_Use_6322_4 As Boolean
    Dim mIs_Use_6312_4 As Boolean

    ' Design Data
    Dim mCalcDetails As String
    Dim mGammaMj As Double
    Dim mGammaM0 As Double
    Dim mGammaM1 As Double
    Dim mNeta As Double
    Dim mAlphaLT_a As Double
    Dim mAlphaLT_b As Double
    Dim mAlphaLT_c As Double
    Dim mAlphaLT_d As Double
    Dim mGammaM5 As Double
    Dim mGammaRt As Double
    Dim mGammaRc As Double
    Dim mGammaRb As Double
    Dim mGammaRv As Double
    Dim mGammafG1 As Double
    Dim mGammaRh As Double

    ' Hydrostatic Pressure Data
    Dim mWaveL As Single
    Dim mWaveH As Single
    Dim mSWD As Single
    Dim mMemberDepth As Single
    Dim mRingSpacing As Single
    Dim mRingType As String
    Dim mRingtw As Single
    Dim mRingWebD As Single
    Dim mRingTf As Single
    Dim mRingBf As Single
    Dim mApplyHydrostaticLoad As Boolean
    Dim mHaveHydroData As Boolean
    Dim mHydroEndForceIsInPd As Boolean

    ' Application details
    Dim mAppName As String
    Dim mAppVersion As String
    Dim mAppVersionDate As String
    Dim mAppHelpAboutMessage As String
    Dim mAppHelpFileName As String

    Dim mRegisteredUser As String
    Dim mAppHomeDirectory As String

    ''' <summary>
    ''' Typed as Object, and Option Strict On forbids late binding, so its members can be used only
    ''' after a cast to a concrete type.
    ''' </summary>
    Dim mCrun As Object

    Dim mLoadUnits As String

    Dim mSelectedShape As String
    Dim mReverseOrder As Boolean

    ' Licencing
    Dim mClient As SecureOnCloudClient.SOCClient
    Dim mLicenceDataFileName As String
End Class
