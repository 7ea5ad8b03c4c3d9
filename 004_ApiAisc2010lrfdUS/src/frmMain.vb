' Declares the main window's designer-created controls and the form-level state that its event
' code works with: dialogs, labels, menu items and shape buttons, plus fields for section data,
' design inputs, unit values, ring and hydrodynamic settings, resistance and safety factors,
' application details and a licence client. The Imports lets SOCClient be named without its
' namespace.
Imports SecureOnCloudClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These three are Public and lack WithEvents, so their events cannot be wired through Handles
    ''' clauses.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' WithEvents lets routines in the other part of this partial class handle these controls'
    ''' events with Handles clauses.
    ''' </summary>
    Friend WithEvents dlgPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
    ''' <summary>
    ''' The five labels are numbered 0 to 4 and are declared in descending order.
    ''' </summary>
    Friend WithEvents lblPhiOmega_4 As System.Windows.Forms.Label
    Friend WithEvents lblPhiOmega_3 As System.Windows.Forms.Label
    Friend WithEvents lblPhiOmega_2 As System.Windows.Forms.Label
    Friend WithEvents lblPhiOmega_1 As System.Windows.Forms.Label
    Friend WithEvents lblPhiOmega_0 As System.Windows.Forms.Label
    Friend WithEvents mnuTeeSection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMRU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblStressRatio2 As System.Windows.Forms.Label
    Friend WithEvents lblStressRatio1 As System.Windows.Forms.Label
    Friend WithEvents lblStressRatio3 As System.Windows.Forms.Label
    Friend WithEvents cmdShape_reverse As System.Windows.Forms.Button
    Friend WithEvents cmdShape_All As System.Windows.Forms.Button
    Friend WithEvents cmdShape_CHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_RHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_C As System.Windows.Forms.Button
    Friend WithEvents cmdShape_I As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdContinuousBeam As System.Windows.Forms.Button

    ''' <summary>
    ''' Like every Boolean field here, this starts as False until code sets it.
    ''' </summary>
    Private IsInitialising As Boolean

    ''' <summary>
    ''' Class-level Dim fields are Private, so only code in this class can reach them.
    ''' </summary>
    Dim mS As cSectionProperties
    ''' <summary>
    ''' Being typed As Object, any member called through this field is resolved only at run time.
    ''' </summary>
    Dim mCrun As Object
    Dim mTitle As String
    Dim mSectionDataFile As String
    Dim mUserSectionCancelled As Boolean

    Dim mLoadingForm As Boolean
    Dim mFy As Single
    Dim mGrade As String
    Dim mIsUserFy As Boolean
    Dim mCmx As Single
    Dim mCb As Single
    Dim mCmy As Single
    Dim mLcolx As Single
    Dim mLb As Single
    Dim mLcoly As Single
    Dim mIsRolled As Boolean
    Dim mIsWelded As Boolean
    Dim mIPmoment As String
    ''' <summary>
    ''' The moment, axial and shear fields are Double, while the length and coefficient fields above
    ''' are Single.
    ''' </summary>
    Dim mMuy As Double
    Dim mPu As Double
    Dim mMux As Double
    Dim mVuy As Double
    Dim mTubularsToAPI As Boolean
    Dim mDesignMethod As String
    Dim mSteelThicknessCode As String
    Dim mLoadUnits As String

    Dim mcvL As Single
    Dim mcvA As Single
    Dim mcvP As Single
    Dim mcvF As Single
    Dim mcvM As Single
    Dim mWaveL As Single
    Dim mWaveH As Single
    Dim mSWD As Single
    Dim mMemberDepth As Single
    Dim mRingSpacing As Single
    Dim mRingType As String
    Dim mRingTf As Single
    Dim mRingtw As Single
    Dim mRingWebD As Single
    Dim mRingBf As Single

    Dim mApplyAPIhydro As Boolean
    Dim mHaveHydroData As Boolean
    Dim mAddHydroEndForce As Boolean

    Private mKeyInputError As Boolean
    ''' <summary>
    ''' All four factors on this line are Single and start at 0 until they are assigned.
    ''' </summary>
    Dim mPhi_t As Single, mPhi_c As Single, mPhi_b As Single, mPhi_v As Single
    Dim mOmega_t As Single, mOmega_c As Single, mOmega_b As Single, mOmega_v As Single
    Dim mAppName As String
    Dim mAppVersion As String
    Dim mAppVersionDate As String
    Dim mAppAboutMessage As String
    Dim mAppHelpFileName As String

    Dim mRegisteredUser As String
    Dim mDaysRemaining As Integer
    Dim mAppHomeDirectory As String
    Dim mDLLdetails As String

    Dim mSelectedShape As String

    Dim mReverseOrder As Boolean

    ''' <summary>
    ''' SOCClient resolves through the SecureOnCloudClient import, and the field stays Nothing until
    ''' code assigns it.
    ''' </summary>
    Private mClient As SOCClient
    Private mLicenceDataFileName As String

End Class
