Imports System.Drawing.Printing
Imports SecureOnCloudClient

Namespace AISC_360_16_10
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' ToolTip1 is Public rather than Friend, so code in other assemblies can reach it too. It is
    ''' declared without WithEvents, so no Handles clause can bind to its events.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The open and save dialogs are Public and lack WithEvents, so their events cannot be bound
    ''' with Handles; they can only be wired with AddHandler.
    ''' </summary>
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuChaptK_joints_360_10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChaptK_joints360_16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents optSpec_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optSpec_1 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdGetCb As System.Windows.Forms.Button
    Friend WithEvents mnuTorsionUBChannel As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This flag is separate from mLoadingForm below. Both start False, so any handler that tests
    ''' either one treats the form as fully loaded until code sets the flag.
    ''' </summary>
    Private IsInitialising As Boolean
    ' shared variables
    Private mS As cSectionProperties
    Private mSectData As cSectionPropertiesData
    ''' <summary>
    ''' Declared As Object, so calls on it are late-bound. They resolve at run time only under
    ''' Option Strict Off and fail to compile under Option Strict On.
    ''' </summary>
    Private mCrun As Object
    Private mTitle As String ' report title line
    Private mSectionDataFile As String         ' shapes database
    Private mUserSectionCancelled As Boolean   ' true if user section input cancelled
    Private mLoadingForm As Boolean             ' true while program is intialising

    ' Basic input data (global shared across forms and classes)
    Private mFy As Single
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. Comparing Nothing with "" using =
    ''' gives True, but calling a String method on Nothing throws.
    ''' </summary>
    Private mGrade As String
    Private mIsUserFy As Boolean              ' if set use user defined Fy
    ''' <summary>
    ''' Cb, the Cm factors and the lengths are Single and start at 0 until assigned.
    ''' </summary>
    Private mCb As Single
    Private mCmx As Single
    Private mCmy As Single
    Private mLb As Single
    Private mLcolx As Single
    Private mLcoly As Single
    Private mLcolz As Single
    Private mG5_Lv As Single
    Private mIsRolled As Boolean
    Private mIsWelded As Boolean
    Private mIPmoment As String  ' case of compression/tension
    Private mUseAppx8 As Boolean  ' use appendix 8 of AISC
    ''' <summary>
    ''' Loads are Double while Fy, lengths and factors are Single. Storing a Double result into one
    ''' of the Single fields rounds it to about 7 significant digits.
    ''' </summary>
    Private mMuy As Double      ' moment about y-y axis
    Private mPu As Double       ' axial load
    Private mMux As Double      ' moment about x-x axis


    Private mVuy As Double      ' Y shear load  (shear along y-y axis)
    ''' <summary>
    ''' Double and starts at 0, so with no torsion entered this moment is zero rather than missing.
    ''' </summary>
    Private mMuz As Double      ' torsional moment about the z-z axis (normal to the x-y plane)

    ' Chapter K joints
    Private mTubularsToAPI As Boolean ' set to true by user for API tubular connections

    ' Spec 1 older fillets design (equivalent to Spec K earlier AISC).
    Private mUseSpec_1 As Boolean

    ' DesignMethod - ASD, LRFD, None
    Private mDesignMethod As String
    Private mSteelThicknessCode As String ' thickness of thinnest component for finding tension rupture strength.

    ' Units
    Private mLoadUnits As String
    '////////////////////////////////////////// API load variables ///////////////////////////////////////////////////////////////////////////
    ' Load conditions
    Private mcvL As Single              ' conductor vertical load
    Private mcvA As Single              ' conductor wind area 
    Private mcvP As Single              ' conductor pressure
    Private mcvF As Single              ' conductor horizontal force
    Private mcvM As Single              ' conductor applied moment
    ''' <summary>
    ''' Wave, depth and conductor values are Single and start at 0. Any of them used as a divisor
    ''' while still 0 gives Infinity or NaN in Single arithmetic rather than raising an error.
    ''' </summary>
    Private mWaveL As Single            ' wave length
    Private mWaveH As Single            ' wave height
    Private mSWD As Single              ' still water depth
    ' Hydro data
    Private mMemberDepth As Single      ' Member depth
    ''' <summary>
    ''' The ring stiffener dimensions are Single and start at 0, and mRingType starts as Nothing
    ''' until assigned.
    ''' </summary>
    Private mRingSpacing As Single      ' ring stiffener spacing
    Private mRingType As String         ' ring throat, web or flange
    Private mRingTf As Single           ' ring stiffener flange thickness
    Private mRingtw As Single           ' ring stiffener web thickness
    Private mRingWebD As Single         ' ring stiffener web weld depth
    Private mRingBf As Single           ' ring stiffener flange weld length
    Private mApplyAPIhydro As Boolean   ' indicates whether API hydrodynamic load moment should be added or not.
    Private mHaveHydroData As Boolean   ' true if have either wave or cv data
    ' special load cases
    Private mAddHydroEndForce As Boolean  ' include hydro shear and axial load
    Private mKeyInputError As Boolean
    ' Most recently used (MRU) list
    Private mchrOmega As String
    Private mchrPhi As String
    ''' <summary>
    ''' The phi and omega nonstandard flags are independent Booleans that both start False; setting
    ''' one does not change the other.
    ''' </summary>
    Private mPhiNonstandard As Boolean
    Private mOmegaNonstandard As Boolean
    ''' <summary>
    ''' Phi and Omega are held separately for tension, compression, flexure and shear, and all eight
    ''' start at 0 until assigned. A capacity multiplied by an unassigned phi comes out 0. Dividing
    ''' by an unassigned Omega gives Infinity or NaN in Single arithmetic, not an exception.
    ''' </summary>
    Private mPhi_t As Single ' resistance factor for tension
    Private mPhi_c As Single ' resistance factor for compression
    Private mPhi_b As Single ' resistance factor for flexure
    Private mPhi_v As Single ' resistance factor for shear
    Private mOmega_t As Single ' resistance factor for tension
    Private mOmega_c As Single ' resistance factor for compression
    Private mOmega_b As Single ' resistance factor for flexure
    Private mOmega_v As Single ' resistance factor for shear

    ''' <summary>
    ''' These application and licence strings are Nothing until assigned. Joining Nothing with &amp;
    ''' yields an empty string, but calling a String method on it throws.
    ''' </summary>
    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mAppHelpFileName As String
    Private mRegisteredUser As String
    ''' <summary>
    ''' Integer that starts at 0 until assigned, so a read before then reports zero days.
    ''' </summary>
    Private mDaysRemaining As Integer ' number of days till expiry of license 
    Private mAppHomeDirectory As String
    Private mDLLdetails As String ' details of properties DLL

    Private mSelectedShape As String
    ''' <summary>
    ''' Starts False, so shapes begin in the unreversed order until the flag is set.
    ''' </summary>
    Private mReverseOrder As Boolean ' true if shapes in reverse (L to R) direction 
    ' licensing variables
    Private mClient As SOCClient
    Private mLicenceDataFileName As String


    ' resize form variables
    Private rs As cResizer
    ''' <summary>
    ''' Integer fields that start at 0 until assigned.
    ''' </summary>
    Private mFormWidth As Integer
    Private mFormHeight As Integer

End Class

End Namespace
