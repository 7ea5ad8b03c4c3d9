' Declares the designer-side part of a partial Windows Forms class: common dialogs, a tooltip,
' print and print-preview dialogs, file and recent-file menu items, shape-selection buttons, a
' continuous-beam button and a label. It also declares the private state the rest of the class
' works with: a section-properties object, a run object, yield and grade values, lengths and
' factors, loads, application details, unit values, input-error and selection flags, and a client
' object. The DesignerGenerated attribute marks the class for the Windows Forms designer pattern.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

    ''' <summary>
    ''' Container that the designer pattern uses to own non-control components so they can be
    ''' disposed with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' WithEvents lets handlers bind to these members through Handles clauses, and reassigning one
    ''' of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents mnuPrintMSWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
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
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdContinuousBeam As System.Windows.Forms.Button
#End Region

    Private IsInitialising As Boolean
    Private mS As cSectionProperties
    Private mCrun As cCSA_S16_09Run
    Private mUserSectionCancelled As Boolean
    Private mLoadingForm As Boolean
    Private mFy As Double
    Private mGrade As String
    Private mIsUserFy As Boolean
    Private mLb As Double
    Private mLcolx As Double
    Private mLcol_Kx As Double
    Private mLcoly As Double
    Private mLcol_Ky As Double
    Private mLcolz As Double
    Private mIsRolled As Boolean
    Private mIsWelded As Boolean
    Private mIsBraced As Boolean
    ''' <summary>
    ''' These three are Single while the neighbouring design values are Double, so assigning a
    ''' Double here loses precision and needs an explicit conversion under Option Strict On.
    ''' </summary>
    Private mOmega1x As Single
    Private mOmega1y As Single
    Private mOmega2 As Single
    Private mCf As Double
    Private mMfx As Double
    Private mMfy As Double
    Private mVf As Double
    Private mSteelThicknessCode As String
    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mRegisteredUser As String
    Private mAppHelpFileName As String
    Private mHelpAboutMessage As String
    Private mAppHomeDirectory As String
    Private mLoadUnits As String
    Private mcvL As Double
    Private mcvA As Double
    Private mcvP As Double
    Private mcvF As Double
    Private mcvM As Double
    Private mKeyInputError As Boolean
    Private mCaption As String
    Private mSelectedShape As String
    Private mReverseOrder As Boolean
    Private mClient As SecureOnCloudClient.SOCClient
    ''' <summary>
    ''' Typed as Object, so member calls made through it are resolved late, at run time.
    ''' </summary>
    Private mLicenceDataFileName As Object

End Class
