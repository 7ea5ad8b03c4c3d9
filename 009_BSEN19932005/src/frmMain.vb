' Declares the main Windows Forms window's controls and private state, as the designer-managed
' half of a partial class. The constructor keeps IsInitialising True only while
' InitializeComponent builds the controls. Dispose releases the designer's component container
' before handing off to the base form. The remaining fields hold the form's working state: section
' property objects, numeric values, flags, application and licence text, and a cloud client
' reference that starts as Nothing.
Imports SecureOnCloudClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' The flag is set before InitializeComponent and cleared after it. Any code that reads it
        ' can therefore tell events raised during designer setup from later user actions.
        IsInitialising = True

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        IsInitialising = False

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The component container is released only on an explicit Dispose call, when Disposing is
        ' True. On the finalizer path it is left untouched, but MyBase.Dispose still runs in both
        ' cases.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _mnufile_6 As System.Windows.Forms.ToolStripSeparator
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInput_13 As System.Windows.Forms.TextBox
    Friend WithEvents cmdContinuousBeam As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mnuTorsionToSCIP385 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPlotSection As System.Windows.Forms.Button
    ''' <summary>
    ''' Each GroupBox holds an on/off RadioButton pair. RadioButtons in one container are mutually
    ''' exclusive, so each pair yields a single choice.
    ''' </summary>
    Friend WithEvents fra_6322_4 As System.Windows.Forms.GroupBox
    Friend WithEvents opt6322_4_off As System.Windows.Forms.RadioButton
    Friend WithEvents opt6322_4_on As System.Windows.Forms.RadioButton
    Friend WithEvents fra_6312_4 As System.Windows.Forms.GroupBox
    Friend WithEvents opt6312_4_off As System.Windows.Forms.RadioButton
    Friend WithEvents opt6312_4_on As System.Windows.Forms.RadioButton
    Friend WithEvents SingleAngleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region


    ''' <summary>
    ''' Fields declared with Dim at class level are Private, the same as those marked Private below.
    ''' </summary>
    Dim IsInitialising As Boolean
    Dim mLoadingForm As Boolean
    Dim mKeyInputError As Boolean
    Private mTitle As String
    ''' <summary>
    ''' VB runs instance field initializers right after MyBase.New in the constructor. So mS and
    ''' mSectData already exist before IsInitialising is set and before InitializeComponent runs.
    ''' </summary>
    Private mS As cSectionProperties = New cSectionProperties
    Private mSectData As cSectionPropertiesData = New cSectionPropertiesData
    Private mHaveClassInputError As Boolean
    Private mUserDataFile As Boolean
    Private mUserSectionCancelled As Boolean
    Dim mIsUserFy As Boolean
    Private mFy As Double
    Private mGrade As String
    ''' <summary>
    ''' A single As clause gives all three names the type Double. Each starts at 0 like the other
    ''' numeric fields.
    ''' </summary>
    Private mCmLT, mCmy, mCmz As Double
    Private mC1LTB, mC2LTB As Double
    Private mkcLTB, mkLTB As Double
    Private mSteelThicknesscode As String
    Private mIsUserSection As Boolean = False
    Private mRolled As Boolean
    Private mWelded As Boolean

    Private mLb As Double
    Private mLcolMajor, mLcolMinor, mLcolTorFlex As Double
    Private mNsd, mMySd, mMzSd, mVsd As Double
    Private mVyEd As Double

    ''' <summary>
    ''' Both options start False until something assigns them.
    ''' </summary>
    Private mIs_Use_6322_4 As Boolean = False
    Private mIs_Use_6312_4 As Boolean = False
    Private mCalcDetails As String
    Private mGammaM0, mGammaM1 As Double

    Private mNeta As Double
    Private mAlphaLT_a, mAlphaLT_b, mAlphaLT_c, mAlphaLT_d As Double

    Private mGammaM5 As Double

    Private mAppName, mAppVersion As String
    Private mAppVersionDate, mAppAboutMessage As String
    Private mAppHelpFileName As String

    Private mRegisteredUser As String
    Private mDaysRemaining As Integer

    Private mAppHomeDirectory As String
    Private mDLLdetails As String
    Private mCrun As cEurocode3_2005_Run

    Private mLoadUnits As String


    ''' <summary>
    ''' The defaults are "ALL" for the selected shape and False for reverse order.
    ''' </summary>
    Private mSelectedShape As String = "ALL"
    Private mReverseOrder As Boolean = False
    ''' <summary>
    ''' mClient starts as Nothing, so any code that uses it must assign it first.
    ''' </summary>
    Private mClient As SOCClient = Nothing
    Private mLicenceDataFileName As String

End Class
