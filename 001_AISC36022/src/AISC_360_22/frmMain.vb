Imports System.Diagnostics.Process
Imports SecureOnCloudClient
Imports System.Math

Namespace AISC_360_22
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	''' <summary>
	''' Declared Public and without WithEvents, unlike the other controls, so no Handles clause can
	''' bind to its events, and code outside this assembly can reach it.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' Both dialogs are Public and not WithEvents, so their events can only be attached with
	''' AddHandler, never with a Handles clause.
	''' </summary>
	Public dlgOpen As System.Windows.Forms.OpenFileDialog
	Public dlgSave As System.Windows.Forms.SaveFileDialog
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents optSpec_2 As System.Windows.Forms.RadioButton
	Friend WithEvents optSpec_1 As System.Windows.Forms.RadioButton
	Friend WithEvents cmdGetCb As System.Windows.Forms.Button
	Friend WithEvents mnuTorsionUBChannel As System.Windows.Forms.ToolStripMenuItem
#End Region

	''' <summary>
	''' This flag is False until code sets it. Event handlers that fire while controls are being
	''' filled see that value unless it is raised first.
	''' </summary>
	Private IsInitialising As Boolean
	Private mS As cSectionProperties
	Private mSectData As cSectionPropertiesData
	''' <summary>
	''' Declared as Object, so any member call on it is late-bound. Such calls compile only with
	''' Option Strict Off, and a wrong member name fails at run time, not at compile time.
	''' </summary>
	Private mCrun As Object
	Private mTitle As String
	Private mSectionDataFile As String
	Private mUserSectionCancelled As Boolean
	''' <summary>
	''' Like IsInitialising, this flag starts False. Both have to be set before controls are filled
	''' if handlers are to skip work during loading.
	''' </summary>
	Private mLoadingForm As Boolean

	''' <summary>
	''' Single keeps about seven significant digits. That is enough for a yield stress such as 50 or
	''' 345, but sums of many terms lose the last digits.
	''' </summary>
	Private mFy As Single
	Private mGrade As String
	Private mIsUserFy As Boolean
	''' <summary>
	''' These Single fields start at 0. A check that runs before they are assigned works with zero
	''' lengths and coefficients, not with an error.
	''' </summary>
	Private mCb As Single
	Private mCmx As Single
	Private mCmy As Single
	Private mLb As Single
	Private mLcolx As Single
	Private mLcoly As Single
	Private mLcolz As Single

	''' <summary>
	''' Starts at 0 like the other Single inputs until a value is parsed from txtG5_Lv.
	''' </summary>
	Private mG5_Lv As Single
	Private mIsRolled As Boolean
	Private mIsWelded As Boolean
	Private mIPmoment As String
	Private mUseAppx8 As Boolean
	''' <summary>
	''' The loads are Double while the lengths and factors are Single. In mixed arithmetic the
	''' Single operand is widened to Double, and storing a result back into a Single narrows it
	''' again.
	''' </summary>
	Private mMuy As Double
	Private mPu As Double
	Private mMux As Double
	Private mVuy As Double
	Private mMuz As Double

	''' <summary>
	''' Both flags start False until set from the spec option buttons or from a loaded file.
	''' </summary>
	Private mTubularsToAPI As Boolean
	Private mUseSpec_1 As Boolean

	''' <summary>
	''' String fields start as Nothing, not as text, until they are assigned.
	''' </summary>
	Private mDesignMethod As String
	Private mSteelThicknessCode As String
	Private mLoadUnits As String
	''' <summary>
	''' These Single conversion factors start at 0. Dividing a Single by 0 gives Infinity or NaN
	''' rather than raising an exception, so results from unset factors print as non-numbers instead
	''' of stopping the run.
	''' </summary>
	Private mcvL As Single
	Private mcvA As Single
	Private mcvP As Single
	Private mcvF As Single
	Private mcvM As Single
	'USE THE FOLLOWING WHEN Y AXIS DOWN & X TO RIGHT
	Private mWaveL As Single
	Private mWaveH As Single
	Private mSWD As Single
	'Local mWill be used as distance from point of loading to the neutral axis
	Private mMemberDepth As Single
	''' <summary>
	''' Single, starting at 0 until ring data is entered.
	''' </summary>
	Private mRingSpacing As Single
	Private mRingType As String 'T for firebox slots, F for full length
	Private mRingTf As Single
	Private mRingtw As Single
	Private mRingWebD As Single
	Private mRingBf As Single
	''' <summary>
	''' These three flags start False. Code that reads them before hydro data is loaded sees that
	''' default.
	''' </summary>
	Private mApplyAPIhydro As Boolean
	Private mHaveHydroData As Boolean
	Private mAddHydroEndForce As Boolean

	''' <summary>
	''' Starts False. It stays True after an input error only until code clears it.
	''' </summary>
	Private mKeyInputError As Boolean

	'Menu options for MRU and printing for the Preview Window

	'Phi And Omega
	Private mchrOmega, mchrPhi As String
	''' <summary>
	''' Both names are declared Boolean by this one As clause, and both start False.
	''' </summary>
	Private mPhiNonstandard, mOmegaNonstandard As Boolean

	''' <summary>
	''' The phi and omega factors start at 0 until they are assigned. A capacity computed before
	''' assignment is scaled by that 0, or divided by it, which gives Infinity.
	''' </summary>
	Private mPhi_t As Single
	Private mPhi_c As Single
	Private mPhi_b As Single
	Private mPhi_v As Single
	Private mOmega_t As Single
	Private mOmega_c As Single
	Private mOmega_b As Single
	Private mOmega_v As Single
	Private mAppName As String
	Private mAppVersion As String
	Private mAppVersionDate As String
	Private mAppAboutMessage As String
	Private mAppHelpFileName As String

	''' <summary>
	''' Nothing until it is assigned.
	''' </summary>
	Private mRegisteredUser As String
	''' <summary>
	''' An Integer that starts at 0 until it is assigned.
	''' </summary>
	Private mDaysRemaining As Integer

	Private mAppHomeDirectory As String

	'For passing details of the .dll to other routines
	Private mDLLdetails As String

	''' <summary>
	''' Nothing until a shape is chosen. A string compare of Nothing against a shape name is simply
	''' unequal.
	''' </summary>
	Private mSelectedShape As String

	''' <summary>
	''' Starts False, so lists keep their forward order until cmdShape_reverse changes it.
	''' </summary>
	Private mReverseOrder As Boolean

	''' <summary>
	''' The type comes from the imported SecureOnCloudClient namespace. The field is Nothing until
	''' an instance is assigned, so member calls made before then throw NullReferenceException.
	''' </summary>
	Private mClient As SOCClient
	Private mLicenceDataFileName As String

	Private rs As cResizer
	''' <summary>
	''' Both start at 0 until the form's size is recorded. Ratios taken against them before that
	''' divide an Integer by zero.
	''' </summary>
	Private mFormWidth As Integer
	Private mFormHeight As Integer

End Class
End Namespace
