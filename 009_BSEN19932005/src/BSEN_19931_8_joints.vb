Option Strict On
Option Explicit On
#Region "Changes"
'20090508  First version, based on old lotus spreadsheet "joints.wk4"
'20090611  Created basic user interface and connected code.
'20090813  Include print and print preview.
'20090925  Added functionality to check for welding, input check routines
'20091208  Checked calculations against original calcs and against an excel spreadsheet
'2010-04-02  Now checks validity (not just of numbers)
'2011-05-02  Better error checking, especially for gamma> 40 (local buckling)
'2011-05-06  Corrected BeffpXX to BepXX
'2011-05-27  Corrected printing of values to conform with global settings; added SuppressTabsAndNewlines function
'2011-06-22  Corrected calculation of stress due to axial chord forces
'2011-06-27  Corrected calculating of cu  (viz now cu =  bep + 2*tp sqrt(2)+ AreaV v/Ag )
'2011-07-05  Partial factors now set correctly for all calcs. (ie reduced parts for accidental actions)
'2011-10-02  Made ReadFromFile internally handle full brace data 
'2011-12-23  Corrected silly error for calculations of ov/lap wherein Beta <0.6 now corrected calculation as: Mv =1- Beta + 0.3 Gamma Beta phi0p6 and Mv =< 0.9 is capped at 0.9
'2012-02-01  Corrected very silly reporting bug whearin reporting of message "Calculations may be unconservative" always occured!
#End Region
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' Set before InitializeComponent because the designer code assigns initial control values,
        ' which can raise change events on this form; the flag lets this class tell those events
        ' from user edits.
        mIsInitialising = True
        InitializeComponent()
        ' Cleared only after every control exists, so events raised from here on come from real
        ' input.
        mIsInitialising = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects such
            ' as the component container must not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdHelpChordStress As System.Windows.Forms.Button

    ''' <summary>
    ''' True only while New is inside InitializeComponent; False at every other time, including
    ''' before New runs.
    ''' </summary>
    Private mIsInitialising As Boolean

    'To store the central calculated values:
    Private mt(), mH(), mB() As Double ' Netdepth, nWebWidth, flangewidth
    ''' <summary>
    ''' Like mt, mH and mB above, these arrays are declared without bounds, so they stay Nothing
    ''' until ReDim sizes them; indexing them earlier throws a NullReferenceException.
    ''' </summary>
    Private mFy() As Double	'Yield strength
    Private mClass() As Short	'section class
    Private mSect() As cSectionProps	'section data
    Private mRolled As Boolean
    Private mOverlapIsWelded As Boolean

    'JOINT Parameters etc
    Private mTpFlangeB As Single 'Chord flange thk
    Private mTpFlange As Single 'Chord flange thk
    Private mTpWeb As Single 'Chord web thk
    Private mTheta() As Double	'Angle
    Private mGap As Double 'gap between brace members
    Private mOverlapRatio As Double 'Overlap ratio
    ''' <summary>
    ''' Holds one of the mtype_ constants below; default string comparison in Visual Basic is
    ''' binary, so a value must match a constant exactly, including the space and letter case in "K
    ''' gap" and "K overlap".
    ''' </summary>
    Private mJointType As String = "Y" 'as per global names def below
    Private Const mtype_Y As String = "Y"
    Private Const mtype_X As String = "X"
    Private Const mtype_Kgap As String = "K gap"
    Private Const mtype_Kolap As String = "K overlap"
    Private Const mtype_KT As String = "KT"
    Private mIs_TY, mIs_X, mIs_Kgap, mIs_Kolap, mIs_2KT As Boolean
    Private mSectionFactor As Single 'magnification factor for moments due to beam section shift
    Private mRHSbrace As Boolean	'whether braces are in CHS or RHS sections.
    Private mTreatAsTwoY As Boolean	'For K joints or overlap joints with betas differenmt for brace sections we need to consider two Y joints on either brace
    Private mNumBraces As Short	'Number of braces, nominally 2, but 1 or 3 maybe,
    Private mBeta As Single 'Nominal ratio considered
    Private mGamma As Single 'Nominal ratio considered
    'for r.h.s braces only it is the ratio width over thickness grater than 35
    Private m_nRHS As Single = 0
    '(side wall ratio)
    Private mfyk As Single = 0 'Characteristic yield strength (=min yield for RHS)
    Private mfb As Double 'lower of chord and brace strengths
    ''' <summary>
    ''' mNeta is Double while the widths around it are Single, so under Option Strict On moving a
    ''' value between them needs an explicit conversion such as CSng.
    ''' </summary>
    Private mBeff(), mBep() As Single, mNeta() As Double, mBe_ov() As Single ' effective width of compression flange of chord for buckling
    Private mAreaV As Double ' Area of chord resisting shear force perpendicular to th epplane of the joint

    Private mGammaM5 As Single = 1 'Partial factor value

    'Outputs: resitance by class:
    'Class A, B, C for Flexure & axial, D for flexure and E for axial
    Private mN_Rd() As Double, mN_Rd_case() As String, mMip_Rd() As Double, mMop_Rd() As Double, mMip_Rd_case() As String, mMop_Rd_case() As String
    'Applied forces,moments and resiatance ratios
    Private mNp_Ed As Double, mN_Ed() As Double, mMip_Ed() As Double, mMop_Ed() As Double
    ' Details of applied chord end moments and shears (used subsequently for interaction rule)
    Private mM0_Ed As Double, mV0_Ed As Double
    'Imperfection Reduction factor
    Private mIR(,) As Double

    Private mDoNotRecalculate As Boolean

    'Start of standard global strings used to hold program administration info
    Private mVersion As String
    Private mVersionDate As String
    Private mAppName As String
    Private mAppLegalCopyright As String
    Private mRegisteredUser As String = "J Smith"
    Private mHelpFile As String
    Private mTitle As String
    Private mCalcDetails As String = ""
    'End of standard global strings used to hold program administration info

    Private mAppAboutMessage As String
    ''' <summary>
    ''' This is a Visual Basic Collection, so its items are indexed from 1, not 0.
    ''' </summary>
    Private mcMessages As Collection
    ''' <summary>
    ''' 210000 N/mm² is 210 kN/mm². It is an Integer, but the / operator in Visual Basic returns
    ''' Double, so dividing by it does not truncate.
    ''' </summary>
    Private Const mEsteel As Integer = 210000 'Youngs modulus to be used in N/mm²
    ''' <summary>
    ''' These constants hold non-ASCII characters, so the source file must keep a Unicode encoding
    ''' or their values change when it is saved.
    ''' </summary>
    Private Const mchrGamma As String = "Ɣ"
    Private Const mchrBeta As String = "β"
    Private Const mchrTheta As String = "Ɵ"
    Private mIsPrintAllowed As Boolean = False
    Private mcvP As Double = 0.001
    Private mcvM As Double = 0.000001
End Class
