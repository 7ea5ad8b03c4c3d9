Option Strict On
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math

Namespace AISC_360_16_10
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAISC360_16_joints
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picCHS_X As System.Windows.Forms.PictureBox
    Friend WithEvents optUnits_UK As System.Windows.Forms.RadioButton
    Friend WithEvents optUnits_US As System.Windows.Forms.RadioButton
    Friend WithEvents optDesignMethodASD As System.Windows.Forms.RadioButton
    Friend WithEvents optDesignMethodLRFD As System.Windows.Forms.RadioButton
    Friend WithEvents txtIn_07 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelpChordStress As System.Windows.Forms.Button
    Friend WithEvents chkCordIsFabricated As System.Windows.Forms.CheckBox
    Friend WithEvents txtIn_Lend As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Lend As System.Windows.Forms.Label
    Friend WithEvents picCHS_Kgap As System.Windows.Forms.PictureBox
    Friend WithEvents picCHS_Kolap As System.Windows.Forms.PictureBox
    Friend WithEvents cboSectionChord As System.Windows.Forms.ComboBox
    Friend WithEvents cboSectionBrace1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSectionBrace2 As System.Windows.Forms.ComboBox
    Friend WithEvents optUserSection As System.Windows.Forms.RadioButton
    Friend WithEvents optStandardSection As System.Windows.Forms.RadioButton
    Friend WithEvents pnlStandardSections As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents fraSectionSelection As System.Windows.Forms.GroupBox
    Friend WithEvents lblUse_360_10 As System.Windows.Forms.Label
    Friend WithEvents mnuHelpChapterK As System.Windows.Forms.ToolStripMenuItem

    Private mIsInitialising As Boolean        'TRUE if form is initializing.
    ''' <summary>
    ''' This starts True so code that runs during the first load can be told apart from later edits.
    ''' </summary>
    Private mIsLoading As Boolean = True      'TRUE when first loaded

    ''' <summary>
    ''' Index 0 is the chord and 1 and 2 are the braces. mH, mB, mFy, mSect and the per-brace result
    ''' arrays use the same order. These arrays have no bounds here and stay Nothing until they are
    ''' sized.
    ''' </summary>
    Private mt() As Double                  'wall thicknesses [0]=chord, [1]=brace1, [2]=brace2 (mm or in)
    Private mH() As Double                  'Depth of members [0]=chrd, [1]=brace1, [2]=brace2 (mm or in)
    Private mB() As Double                  'Width of member[0]=chrd, [1]=brace1, [2]=brace2 (mm or in)
    Private mFy() As Double                 'yield stress [0]=chord, [1]=brace1, [2]=brace2

    Private mSect() As cSectionPropsCHS_RHS     'section properties members 0,1,2
    Private mSectPropData As cSectionPropertiesData = New cSectionPropertiesData
    ''' <summary>
    ''' This is read only when the chord is marked as fabricated.
    ''' </summary>
    Private mS_chord0 As cSectionProperties     'chord properties for fabricated HSS
    Private mS_brace1 As cSectionProperties
    Private mS_brace2 As cSectionProperties

    ''' <summary>
    ''' Angles are stored in degrees, but System.Math Sin and Cos take radians, so convert before
    ''' use. For example, 45° × π/180 = 0.7854 rad.
    ''' </summary>
    Private mTheta() As Double              'brace angles [1] & [2] (degrees)
    ''' <summary>
    ''' The sign carries the joint layout. A positive value is a gap between the brace toes, a
    ''' negative value is an overlap. For example, -20 means a 20 overlap in the current length
    ''' unit.
    ''' </summary>
    Private mGap As Double = 0              '(+)gap or (-)overlap (mm or in)
    Private mOverlapRatio As Double         'percentage overlap
    Private mLp_Overlap As Double           'overlap of toe of brace2 from toe of brace1, mm or in units


    ''' <summary>
    ''' The default "Y" must equal mtype_Y. Joint type tests compare strings exactly, so "K gap" and
    ''' "K overlap" need their inner space.
    ''' </summary>
    Private mJointType As String = "Y"      'joint type selected on form
    Private Const mtype_Y As String = "Y"   'joint type Y or K selected on form
    Private Const mtype_X As String = "X"   'joint type X selected on form
    Private Const mtype_Kgap As String = "K gap"       'joint type Kgap selected on form
    Private Const mtype_Kolap As String = "K overlap"  'joint type Kolap selected on form
    Private Const mtype_KT As String = "KT"           'joint type KT selected on form

    ''' <summary>
    ''' There is one flag per joint type, and they are meant to agree with mJointType.
    ''' </summary>
    Private mIs_TY As Boolean               'TRUE if Joint is T or Y type
    Private mIs_X As Boolean                'TRUE if joint is X type
    Private mIs_Kgap As Boolean             'TRUE if joint is Kgap type
    Private mIs_Kolap As Boolean            'TRUE if joint is Kolap type
    Private mIs_2KT As Boolean              'TRUE if joint is two braces in tension

    Private mIsRHS As Boolean               'TRUE if all sections are RHS/SHS/BOX
    Private mIsCHS As Boolean               'TRUE if all sections are CHS
    Private mChordIsFabricated As Boolean = False   'TRUE if chord is a fabricated RHS/SHS
    ''' <summary>
    ''' This is used only in RHS/SHS weld checks. K joints ignore it.
    ''' </summary>
    Private mL_end As Double                'Length of ends from plate end
                                            'to fillet for RHS/SHS weld calcs only (not K)
    Private mNumBraces As Int16             'number off braces 0,1,2
    Private mBeta() As Double               'ratio of brace to chord diameter or ratio of
    'brace length to perimeter for RHS, used in local capacity checks (not gap K)
    Private mBe_b() As Double               'effective width ratio Be/b, bt ,be, for local capacity checks
    Private mBeta_eop() As Double           'effective width ratio Be/b in the plane of the connection
    Private mBeta_eff As Double             'effective ratio for brace1 in K overlap joint
    ''' <summary>
    ''' This is the chord diameter over twice the chord wall. For example, D = 168.3 mm and t = 8 mm
    ''' give 168.3 / 16 = 10.52.
    ''' </summary>
    Private mGamma As Double                'ratio of the chord diameter to twice the wall thickness for CHS
    Private mNeta() As Double               'brace force eccentricity ratio in chord with sign
    ''' <summary>
    ''' This is the sum of the axial and bending utilisations of the chord. For example, P/Pyc =
    ''' 0.40 plus M/Mrc = 0.25 gives 0.65.
    ''' </summary>
    Private mU_chord As Double              'chord member force ratio; P/Pyc+M/Mrc
    Private m_Qf_CHS As Double              'chord stress function Qf for CHS
    Private mQf_Kgap_RHS As Double          'K-gap stress function Qf for RHS
    Private mQf_TYX_RHS As Double           'T-Y-X stress function Qf for RHS
    Private mConnectingSurfaceIsTension As Boolean = False  'TRUE if the connecting surface is in tension
    ''' <summary>
    ''' These hold brace numbers 1 or 2, not forces.
    ''' </summary>
    Private m_CHS_K_CompressionBrace As Int16   'compression brace of round HSS K joint
    Private m_CHS_K_TensionBrace As Int16   'tension brace of round HSS K joint

    ''' <summary>
    ''' The unit follows mUnits, kips for "US" and kN for "UK". The same applies to mP_r.
    ''' </summary>
    Private mP_c() As Double                'axial bearing capacities of braces(kips or kN)
    Private mP_c_case() As String           'AISC Specification case applied for each brace
    Private mMc_ip() As Double              'In plane member bending capacities for T,Y,K & X loading
    Private mMc_op() As Double              'Out of Plane member bending capacities
    Private mMc_ip_case() As String         'AISC case applied for In Plane loads
    Private mMc_op_case() As String         'AISC case applied for Out of Plane loads

    Private mP_r() As Double                'brace design axial strength with bending moments (kips or kN)
    ''' <summary>
    ''' The unit is kip-in for "US" and kN-m for "UK", so values from the two systems differ by more
    ''' than a force factor.
    ''' </summary>
    Private mMr_ip() As Double              'brace design in plane bending moment with axial force (kip-in or kN-m)
    Private mMr_op() As Double              'brace design out of plane bending moment with axial force (kip-in or kN-m)


    ''' <summary>
    ''' Only "US" or "UK" is expected. This choice decides whether lengths are mm or in and forces
    ''' are kN or kips.
    ''' </summary>
    Private mUnits As String = "UK"         'unit system used, "US" or "UK"
    ''' <summary>
    ''' Only "ASD" or "LRFD" is expected. This choice decides whether capacities use Ω or Φ.
    ''' </summary>
    Private mDesignMethod As String = "LRFD"  'design method to be used ASD or LRFD

    ''' <summary>
    ''' Two indexes with no bounds here. This stays Nothing until it is sized, and a ratio above 1.0
    ''' means a check fails.
    ''' </summary>
    Private mIR(,) As Double                'Design Interaction ratios for checks

    'Usage checking values.  Used to check that input values are within the range of the design code

    Private mcvL As Double    'length value
    Private mcvA As Double    'area value
    Private mcvP As Double    'force value
    Private mcvF As Double    'strength value
    Private mcvM As Double    'moment value

    ''' <summary>
    ''' This value is in ksi whatever mUnits holds, so metric checks must convert it first. For
    ''' example, 29000 ksi × 6.895 MPa/ksi ≈ 200000 MPa.
    ''' </summary>
    Private Const mEsteel As Double = 29000.0 ' 29000 ksi    'Modulus of elasticity of steel


    ''' <summary>
    ''' These glyphs are non-ASCII, so the file must keep a Unicode encoding or the labels in the
    ''' details and printout become garbled.
    ''' </summary>
    Const mchrGamma As String = "Ɣ"
    Const mchrBeta As String = "β"
    Const mchrTheta As String = "Ɵ"
    Const mchrOmega As String = "Ω"
    Const mchrPhi As String = "Φ"
    Const mchrNeta As String = "η"

    ''' <summary>
    ''' This starts empty and gathers the calculation log that is shown under View Calc Details and
    ''' printed.
    ''' </summary>
    Private mCalcDetails As String = ""       'log of calculation to view details of calcs

    Private mAppAboutMessage As String         'AppAbout messages

    ''' <summary>
    ''' A VB Collection is indexed from 1, not 0.
    ''' </summary>
    Private mcMessages As Collection        'collection of messages
    Private mVersion As String               'app version
    Private mVersionDate As String
    Private mAppName As String
    Private mAppLegalCopyright As String
    Private mRegisteredUser As String = "G Garratra" 'registered user name
    Private mHelpFile As String
    Private mTitle As String
    ''' <summary>
    ''' This stays False until a calculation has finished, so printing an unfilled result is
    ''' blocked.
    ''' </summary>
    Private mIsPrintAllowed As Boolean = False  'TRUE if calcs are carried out and
    'Ok to print
    Private mIsStandardRHS As Boolean               'TRUE if section is standard RHS
    Private mIsChordSet As Boolean = False

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The flag stays True for the whole of InitializeComponent, so handlers raised while the
        ' designer sets control values can tell they are not user actions.
        mIsInitialising = True
        InitializeComponent()
        ' Cleared only after every control exists, so handlers may read the other controls from
        ' here on.
        mIsInitialising = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer created no components, so the check
            ' avoids a null call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form release its handle even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
