' A Windows Forms form marked as designer-maintained, declaring its dialogs, menu items and
' buttons together with private state fields: a section-properties object, a run object, many
' numeric and string values, application details and a licence client. Controls declared
' WithEvents can have their events bound by Handles clauses. The Public tooltip and file dialogs
' lack WithEvents, so their events can be attached only through AddHandler.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frmMain
  Inherits System.Windows.Forms.Form

  Private components As System.ComponentModel.IContainer
  ''' <summary>
  ''' Unlike the WithEvents fields below, these three are Public without WithEvents, so code outside
  ''' the form can reach them but no Handles clause can name them.
  ''' </summary>
  Public ToolTip1 As System.Windows.Forms.ToolTip
  Public dlgOpen As System.Windows.Forms.OpenFileDialog
  Public dlgSave As System.Windows.Forms.SaveFileDialog
  Friend WithEvents dlgPrint As System.Windows.Forms.PrintDialog
  Friend WithEvents dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
  Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuJoint1989 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuJoint2000 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuJoint2007 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuWebLoads As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents cmdShape_reverse As System.Windows.Forms.Button
  ''' <summary>
  ''' These are written as Windows.Forms rather than System.Windows.Forms, so they resolve only
  ''' through an imported System namespace. A type or namespace named Windows that is closer in
  ''' scope, such as one declared inside ValmeTro, would capture these names and break the
  ''' declarations.
  ''' </summary>
  Friend WithEvents cmdShape_All As Windows.Forms.Button
  Friend WithEvents cmdShape_CHS As Windows.Forms.Button
  Friend WithEvents cmdShape_RHS As Windows.Forms.Button
  Friend WithEvents cmdShape_C As Windows.Forms.Button
  Friend WithEvents cmdShape_I As Windows.Forms.Button
  ''' <summary>
  ''' Label4 is written with the full System prefix, so it resolves without relying on an imported
  ''' System namespace, unlike its Windows.Forms neighbours.
  ''' </summary>
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents cmdContinuousBeam As Windows.Forms.Button

	''' <summary>
	''' Like every Boolean field here, IsInitializing and mLoadingForm read False until assigned.
	''' </summary>
	Private IsInitializing As Boolean

	Private mS As cSectionProperties
	Private mCrun As cValmeTroRun

	Private mTitle As String

	Private mUserSectionCancelled As Boolean

	Private mLoadingForm As Boolean

	''' <summary>
	''' The Double fields read 0 and the String fields Nothing until assigned, so any reader must
	''' not depend on a value being set earlier.
	''' </summary>
	Private mFy As Double
	Private mGrade As String
  Private mIsUserFy As Boolean

	Private mCmx As Double
	Private mCb As Double
	Private mCmy As Double
	Private mLcolx As Double
	Private mLb As Double
	Private mLcoly As Double
	Private mAllowSF As Double
	Private mMy As Double
	Private mPax As Double
	Private mMx As Double
	Private mVy As Double
	Private mIsRolled As Boolean
	Private mFbxAllow As Double
	Private mTubularsToAPI As Boolean
	Private mLoadUnits As String
	Private mcvL As Double
	Private mcvA As Double
	Private mcvP As Double
	Private mcvF As Double
	Private mcvM As Double
	Private mKeyInputError As Boolean

	Private mDesignMethod As String

	Private mWaveL As Double
	Private mWaveH As Double
	Private mSWD As Double
	Private mMemberDepth As Double
	Private mRingSpacing As Double
	Private mRingType As String
	Private mRingTf As Double
	Private mRingtw As Double
	Private mRingWebD As Double
	Private mRingBf As Double
	Private mApplyAPIhydro As Boolean
	Private mHaveHydroData As Boolean
	Private mAddHydroEndForce As Boolean

	Private mIsPrintPreview As Boolean
	Private mCaption As String
	Private mAppName As String
	Private mAppVersion As String
	Private mAppVersionDate As String
	Private mAppAboutMessage As String
	Private mAppHelpFileName As String

	Private mRegisteredUser As String
	Private mDaysRemaining As Integer
	Private mAppHomeDirectory As String
	Private mDLLdetails As String
	Private mSelectedShape As String
	Private mReverseOrder As Boolean

	''' <summary>
	''' mClient is Nothing until assigned, so each member call on it requires an earlier assignment.
	''' </summary>
	Private mClient As SecureOnCloudClient.SOCClient
	Private mLicenceDataFileName As String

End Class
