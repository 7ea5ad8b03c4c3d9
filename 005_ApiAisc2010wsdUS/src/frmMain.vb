<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ' ****************************
    ' Main form for wsd  design
    ' ****************************

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public and without WithEvents, so no Handles clause can attach to it, and any code holding
    ''' the form can reach it.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' These two dialogs are Public and not WithEvents, so their events can only be hooked with
    ''' AddHandler. Outside code holding the form can set their filters and paths before showing
    ''' them.
    ''' </summary>
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblPhiOmega_3 As System.Windows.Forms.Label
    Friend WithEvents mnuTeeSection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The recent-file list manages this menu item's entries through m_MruList, which is declared
    ''' WithEvents so its events can be handled in this form.
    ''' </summary>
    Friend WithEvents mnuMRU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblStressRatio2 As System.Windows.Forms.Label
    Friend WithEvents lblStressRatio1 As System.Windows.Forms.Label
    Friend WithEvents lblStressRatio3 As System.Windows.Forms.Label
    Friend WithEvents cmdShape_reverse As System.Windows.Forms.Button
    Friend WithEvents cmdShape_All As System.Windows.Forms.Button
    Friend WithEvents cmdShape_CHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_RHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_C As System.Windows.Forms.Button
    Friend WithEvents cmdShape_I As System.Windows.Forms.Button
    Friend WithEvents fraInPlaneMoment As System.Windows.Forms.Panel
    Friend WithEvents cmdContinuousBeam As System.Windows.Forms.Button 'new command 'Back to General Bending'
    Friend WithEvents Label4 As System.Windows.Forms.Label

    ''' <summary>
    ''' Boolean fields start False when the form is constructed, so this and mLoadingForm read False
    ''' until code sets them.
    ''' </summary>
    Private IsInitialising As Boolean

#Region " Private Attributes "

    ''' <summary>
    ''' Private fields in this partial class are shared by every other part of frmMain. A value set
    ''' in one file is the one read in all the others.
    ''' </summary>
    Private mS As cSectionProperties            'this is the default local section that is loaded by default
    ''' <summary>
    ''' Declared As Object, so every member call on it binds at run time: a misspelt member or wrong
    ''' argument count compiles but fails only when that line runs. Late binding also needs Option
    ''' Strict Off in this file.
    ''' </summary>
    Private mCrun As Object
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. The VB Len function and comparison
    ''' with "" treat Nothing as empty, but calling .Length or .Trim on a field that was never
    ''' assigned throws.
    ''' </summary>
    Private mTitle As String
    Private mUserSectionCancelled As Boolean
    Private mLoadingForm As Boolean     'this form is now loading
    ''' <summary>
    ''' A Double holds about 15 significant digits.
    ''' </summary>
    Private mFy As Double
    Private mGrade As String            'a default Grade 36, 50, 80 or 100
    Private mIsUserFy As Boolean        'report as user Fy
    ''' <summary>
    ''' These Single fields hold about 7 significant digits. Mixing them with the Double fields
    ''' widens the result to Double, but the Single inputs keep their own rounding.
    ''' </summary>
    Private mCmx As Single, mCb As Single, mCmy As Single
    Private mLcolx As Single, mLb As Single, mLcoly As Single
    Private mAllowSF As Single
    'Axial compression 
    Private mMy As Double, mPax As Double
    ''' <summary>
    ''' Numeric fields start at 0. A calculation that runs before these are loaded from the inputs
    ''' works with zero loads.
    ''' </summary>
    Private mMx As Double, mVy As Double
    Private mIsRolled As Boolean
    ''' <summary>
    ''' Held as a String rather than a Boolean. Comparisons against it are exact and case-sensitive
    ''' under the default Option Compare Binary.
    ''' </summary>
    Private mIPmoment As String
    Private mFbxAllow As Double
    Private mTubularsToAPI As Boolean

    ' new vars 17Nov09 - should be in cSectionProperties?
    Private mDesignMethod As String
    Private mSteelThicknessCode As String
    Private mLoadUnits As String

    'load constants
    Private mcvL As Single      'Live load factor    (eg 1.6)
    ''' <summary>
    ''' The load factor fields start at 0 until assigned, so any product with them is zero until
    ''' then.
    ''' </summary>
    Private mcvA As Single      'axial load factor   (eg 1.6)
    Private mcvP As Single      'Pressure load factor 
    Private mcvF As Single      'Pressure load factor
    Private mcvM As Single      'Bending load factor (typically 1.6???)
    ' end of load constants

    ' new vars 17Nov09 - per user comments
    Private mKeyInputError As Boolean


    ' new var for MRU list


    'hydrostatic data
    Private mWaveL As Single
    ''' <summary>
    ''' The hydrostatic dimensions are Single and start at 0. They keep whatever was last assigned
    ''' until code overwrites them.
    ''' </summary>
    Private mWaveH As Single
    Private mSWD As Single
    Private mMemberDepth As Single
    Private mRingSpacing As Single
    Private mRingType As String
    Private mRingTf As Single
    Private mRingtw As Single
    Private mRingWebD As Single
    Private mRingBf As Single
    ''' <summary>
    ''' All three hydrostatic flags start False, so hydrostatic handling stays off until code sets
    ''' them. Each is a separate field, so setting one does not change the others.
    ''' </summary>
    Private mApplyAPIhydro As Boolean               'theft from rhs5-388
    Private mHaveHydroData As Boolean
    Private mAddHydroEndForce As Boolean

    'factors - can be treated as global? yes
    Private mPhi_t As Single
    ''' <summary>
    ''' Every phi and omega factor reads 0 until code assigns it. A ratio that divides by an omega
    ''' factor that is still 0 gives Infinity or NaN, not an exception, because Single division does
    ''' not trap.
    ''' </summary>
    Private mPhi_c As Single
    Private mPhi_b As Single
    Private mPhi_v As Single

    Private mOmega_t As Single
    Private mOmega_c As Single
    Private mOmega_b As Single
    Private mOmega_v As Single

    Private mchrOmega As String

    'App data (copied from PolySys main
    'could be moved to form module later
    Private mCaption As String
    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mAppHelpFileName As String
    Private mRegisteredUser As String
    ''' <summary>
    ''' An Integer field that starts at 0 until assigned.
    ''' </summary>
    Private mDaysRemaining As Integer
    Private mAppHomeDirectory As String

    Private mDLLdetails As String
    Private mSelectedShape As String
    Private mReverseOrder As Boolean

    ''' <summary>
    ''' Not WithEvents, so events from this client need AddHandler. It starts as Nothing and must be
    ''' created before any member is called on it.
    ''' </summary>
    Private mClient As SecureOnCloudClient.SOCClient
    Private mLicenceDataFileName As String

#End Region

End Class
