Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Windows.Forms
Imports UserData_Namespace
Imports SectionProperties_Namespace

Namespace AISC_360_22
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAISC360_22_joints
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents optUnits_UK As RadioButton
    Friend WithEvents optUnits_US As RadioButton
    Friend WithEvents optDesignMethodASD As RadioButton
    Friend WithEvents optDesignMethodLRFD As RadioButton
    Friend WithEvents txtIn_07 As TextBox
    Friend WithEvents cmdHelpChordStress As Button
    Friend WithEvents txtIn_Lend As TextBox
    Friend WithEvents lbl_Lend As Label
    Friend WithEvents picCHS_Kgap As PictureBox
    Friend WithEvents picCHS_Kolap As PictureBox
    Friend WithEvents cboSectionChord As ComboBox
    Friend WithEvents cboSectionBrace1 As ComboBox
    Friend WithEvents cboSectionBrace2 As ComboBox
    Friend WithEvents optUserSection As RadioButton
    Friend WithEvents optStandardSection As RadioButton
    Friend WithEvents pnlStandardSections As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents fraSectionSelection As GroupBox
    Friend WithEvents mnuHelpChapterK As ToolStripMenuItem
    Friend WithEvents lblOlap_Warning As Label
    Friend WithEvents lblOlap_neg_g As Label
    Friend WithEvents lblGen_6a As Label
    Friend WithEvents lblGen_7A As Label
    Friend WithEvents cmdShape_reverse As Button
    Friend WithEvents lblEndDistWarning As Label

    Private mIsInitialising As Boolean

    ''' <summary>
    ''' This array and every other array field below start as Nothing; each must be sized with ReDim
    ''' before any element is read or written, or the access throws a NullReferenceException.
    ''' </summary>
    Private mt() As Double '[L] thicknesses
    Private mH() As Double '[L] depths
    Private mB() As Double '[L] widths
    Private mFy() As Double '[F/L2] yield stress
    ''' <summary>
    ''' Holds one section object per entry, set apart from the plain dimension arrays above.
    ''' </summary>
    Private mSect() As cSectionPropsCHS_RHS '[] array of sections

    'sections
    Private mS_chord0 As cSectionProperties '[L,F] section properties object for the chord tube
    Private mS_brace1 As cSectionProperties '[L,F] section properties object for brace 1
    Private mS_brace2 As cSectionProperties '[L,F] section properties object for brace 2

    'angles
    Private mTheta() As Double '[deg] brace angles

    'joint parameters
    Private mexOffset As Double '[L] eccentricity offset (used in joint check only)

    'K-overlap geometry
    Private mLov As Double '[L] length of overlapping joint part of braces
    Private mlp As Double '[L] length of overlapping brace in the direction normal to the chord
    ''' <summary>
    ''' Example: an overlap length of 60 on an l1 of 200 gives a ratio of 0.30.
    ''' </summary>
    Private mOverlapRatio As Double '[] ratio of overlap = lov/l1
    ''' <summary>
    ''' Declared without an As clause, so under Option Strict Off this field is an Object and any
    ''' arithmetic on it is late-bound.
    ''' </summary>
    Private mEndDistanceFactor '[] ratio of maximum overlap (to ensure no end-distance violations)

    'joint configuration/type
    ''' <summary>
    ''' These are compared as exact text, and with no Option Compare in this file the comparison is
    ''' binary, so case and spacing must match exactly.
    ''' </summary>
    Private Const mtype_Y As String = "Y"
    Private Const mtype_X As String = "X"
    Private Const mtype_Kgap As String = "K gap"
    Private Const mtype_Kolap As String = "K overlap"
    Private Const mtype_KT As String = "KT"
    Private mIs_TY As Boolean '[] Flag indicating if the joint is T or Y joint - .IsTY property
    Private mIs_X As Boolean '[] Flag indicating if the joint is X joint - .IsX property
    Private mIs_Kgap As Boolean '[] Flag indicating if the joint is K-gap joint - .IsK_gap property
    Private mIs_Kolap As Boolean '[] Flag indicating if the joint is K-overlap joint - .IsK_overlap property
    Private mIs_2KT As Boolean '[] Flag indicating if the joint is 2KT Internal joint - .Is2KT property
    Private mIsRHS As Boolean '[] Flag indicating if the chord is an RHS - .IsRHS property
    Private mIsCHS As Boolean '[] Flag indicating if the chord is a CHS - .IsCHS property

    'chord flexibility
    Private mL_end As Double

    Private mNumBraces As Short '[] the number of braces at the joint - .NumBraces property

    ''' <summary>
    ''' Example: a brace width of 100 on a chord width of 200 gives 0.5.
    ''' </summary>
    Private mBeta() As Double '[] Ratio of brace width to chord width - .Beta() property
    Private mBe_b() As Double '[] effective width of the brace - .Be_b() property
    Private mBe_p() As Double '[] effective perimeter length of the brace - .Be_p() property
    Private mB_eoi() As Double '[] Effective brace width, out-of-plane chord stress interaction - .B_eoi() property
    Private mB_eov() As Double '[] Effective brace width, outstanding flange chord stress interaction - .B_eov() property
    Private mBeta_eop() As Double '[] Ratio of effective brace width to chord perimeter - addition .Beta_eop() property

    ''' <summary>
    ''' Example: an Fyb of 50 and an Fyc of 46 give about 1.09; a value above 1 means the brace
    ''' yield stress is higher than the chord yield stress.
    ''' </summary>
    Private mNeta() As Double '[] material strength ratios where = Fyb / Fyc - .Neta() property

    Private mBeta_eff As Double '[] effective beta value

    Private mGamma As Double '[] Ratio of chord width to thickness factor - .Gamma property

    Private mU_chord As Double '[] Chord stress function for chord plastification limit state - .U property
    Private mQf As Double '[] Influence of Chord Stress function (used in chord face plastification and punching shear limit states)
    ''' <summary>
    ''' Holds a position in the per-brace arrays, not a load, so it is only valid while it lies
    ''' within their bounds.
    ''' </summary>
    Private m_CHS_K_CompressionBrace As Short '[] Integer brace index indicating which is the compression brace that applies an axial load to the chord - .CHS_KCompressionBrace() property
    Private m_CHS_K_TensionBrace As Short '[] Integer brace index indicating which is the tension brace that applies an axial load to the chord - .CHS_KTensionBrace() property

    'chord forces
    Private mP_c() As Double '[F] chord axial load
    ''' <summary>
    ''' Each entry is a one-letter code, c or t, kept alongside the load at the same index in mP_c.
    ''' </summary>
    Private mP_c_case() As String '[c,t] chord axial loading case 
    Private mMc_ip() As Double '[FL] chord member moment in-plane
    Private mMc_op() As Double '[FL] chord member moment out-of-plane
    ''' <summary>
    ''' Each entry is one of the codes -, s or h, kept alongside the moment at the same index in
    ''' mMc_ip.
    ''' </summary>
    Private mMc_ip_case() As String '[-,s,h] chord member moment in-plane scenario
    ''' <summary>
    ''' Each entry is one of the codes -, s or h, kept alongside the moment at the same index in
    ''' mMc_op.
    ''' </summary>
    Private mMc_op_case() As String '[-,s,h] chord member moment out-of-plane scenario

    'brace forces
    Private mP_r() As Double '[F] brace axial load
    Private mMr_ip() As Double '[FL] brace moment in-plane
    Private mMr_op() As Double '[FL] brace moment out-of-plane

    'units/code parameters

    'interaction ratios
    Private mIR(,) As Double '[] interaction ratio - .IR property

    'calculation outputs
    Private mcvL As Double 'characteristic joint length - .cvL property
    Private mcvA As Double 'cross-sectional area of the brace - .cvA property
    Private mcvP As Double 'perimeter length of the brace - .cvP property
    Private mcvF As Double 'chord function - .cvF property
    Private mcvM As Double 'out-of-plane bending moment - .cvM property

    'constants
    Private Const mEsteel As Double = 29000 '[F/L2] elastic modulus of steel

    'characters
    Private Const mchrGamma As String = "Ɣ"
    Private Const mchrBeta As String = "β"
    Private Const mchrTheta As String = "Ɵ"
    Private Const mchrOmega As String = "Ω"
    Private Const mchrPhi As String = "Φ"
    Private Const mchrNeta As String = "η"


    Private mAppAboutMessage As String 'about message

    ''' <summary>
    ''' A Visual Basic Collection is indexed from 1, unlike the zero-based arrays above.
    ''' </summary>
    Private mcMessages As Collection
    Private mVersion As String 'build version number
    Private mVersionDate As String 'build version date
    Private mAppName As String 'application name
    Private mAppLegalCopyright As String
    Private mHelpFile As String 'path to help file
    Private mTitle As String


    'printing

    Private mIsStandardRHS As Boolean

End Class
End Namespace
