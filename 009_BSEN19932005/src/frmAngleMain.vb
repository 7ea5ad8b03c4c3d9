' Holds the designer-side declarations of a Windows Forms window titled for single-angle checks to
' BS EN 1993-1-1, together with the private state that the form's logic shares. The control fields
' are assigned by InitializeComponent, which the constructor calls, so they stay Nothing until
' construction runs. The member variables hold the section and check objects, material values,
' design actions, buckling lengths, bottom-joint details, result texts and application strings, so
' that event handlers can read and update one common set of values. Dispose releases the
' designer's component container before the base form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAngleMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when disposing is True, and only if the
            ' designer created a container, so a finalizer-driven call with False leaves them
            ' alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Dispose still runs even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses, and Friend makes
    ''' them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents fraTensionLoad As System.Windows.Forms.GroupBox
    Friend WithEvents pnlBolted As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optLegFixingBolted As System.Windows.Forms.RadioButton
    Friend WithEvents optLegFixingWelded As System.Windows.Forms.RadioButton
    Friend WithEvents cmdJointHelp As System.Windows.Forms.Button
    Friend WithEvents txtJointD0 As System.Windows.Forms.TextBox
    Friend WithEvents txtJointE2 As System.Windows.Forms.TextBox
    Friend WithEvents txtJointPitch As System.Windows.Forms.TextBox
    Friend WithEvents txtJointBolts As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtL_LTB As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLcVV As System.Windows.Forms.TextBox
    Friend WithEvents txtLcYY As System.Windows.Forms.TextBox
    Friend WithEvents txtLcZZ As System.Windows.Forms.TextBox
    Friend WithEvents lblLc_VV As System.Windows.Forms.Label
    Friend WithEvents lblLc_ZZ As System.Windows.Forms.Label
    Friend WithEvents chkUseBB_1_2 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlAnnexBB As System.Windows.Forms.Panel
    Friend WithEvents cmdMomentsHelp As System.Windows.Forms.Button
    Friend WithEvents lblMvvVal As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblMuutxt As System.Windows.Forms.Label
    Friend WithEvents lblMuuVal As System.Windows.Forms.Label
    Friend WithEvents mnuHelpProgram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem

    'member variables
    Private IsInitializing As Boolean
    Private mS As cSectionAngle
    Private mAcheck As cBSEN_1993_AngleCheck
    Private mFy As Double
    Private mFu As Double
    Private mGrade As String
    ''' <summary>
    ''' mIsUserFy, mIsAnnexBB and mIsCodeChecked are set to False explicitly, which matches the
    ''' default that the other Boolean fields get implicitly.
    ''' </summary>
    Private mIsUserFy As Boolean = False
    Private mN_Ed As Double
    Private mMyy_Ed As Double
    Private mMzz_Ed As Double
    Private mFv_Y_Ed As Double 'Ved
    Private mFv_Z_Ed As Double
    Private mLc_YY As Double
    Private mLc_ZZ As Double
    Private mLc_VV As Double
    Private mIsAnnexBB As Boolean = False
    Private mJointIsWelded As Boolean 'Is the bottom joint welded to SHS tower
    Private mJointIsBolted As Boolean   'Is the bottom joint a bolted connection to SHS tower
    ''' <summary>
    ''' Joint bolt count, edge distance, hole size and pitch are Integer fields, so any fractional
    ''' value assigned to them is rounded when stored.
    ''' </summary>
    Private mJoint_Bolt_number As Integer
    Private mJoint_e2 As Integer
    Private mJoint_d0 As Integer
    Private mJoint_pitch As Integer
    Private mIR_N_txt As String
    Private mIR_Muu_txt As String
    Private mIR_Mvv_txt As String
    Private mIRsum As Double
    Private mIsCodeChecked As Boolean = False
    Private mSectionID As String
    Private mIsUserSection As Boolean

    Private mcMessages As Collection
    Private mAppVersionDate As String
    Private mAppVersion As String
    Private mAppName As String
    Private mAppAboutMessage As String
    Private mLoadingTheForm As Boolean
    Private mSectionsFileName As String
    Private mRegisteredUser As String
    ''' <summary>
    ''' The title keeps a trailing space, so any text appended to it starts already separated.
    ''' </summary>
    Private mTitle As String = "Single angles - BS EN 1993-1-1 "
    ''' <summary>
    ''' The symbols are built from Unicode code points with ChrW, which keeps the source text plain
    ''' ASCII.
    ''' </summary>
    Private mchrGamma As String = ChrW(&H263)
    Private mchrLambda As String = ChrW(&H3BB)
    Private mchrOmega As String = ChrW(&H3A9)
    Private mchrDelta As String = ChrW(&H394)
    Private mchrTheta As String = ChrW(&H19F)
    Private mchrBeta As String = ChrW(&H3B2)
    Private mchrAlpha As String = ChrW(&H3B1)

    ''' <summary>
    ''' Declaring the MRU list WithEvents lets the form handle the events that cMruList raises.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    Private mcboSectionsIndex As Integer
    Private mlstSectionsSelectedIndex As Integer

    ''' <summary>
    ''' InitializeComponent must run first, because until it does every control field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
