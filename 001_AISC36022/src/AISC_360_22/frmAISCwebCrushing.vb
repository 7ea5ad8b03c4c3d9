Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Math
Namespace AISC_360_22
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmAISCwebCrushing
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dlgFileOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdUserSection As System.Windows.Forms.Button
    Friend WithEvents cmdVeiwCalcDetails As System.Windows.Forms.Button
    Friend WithEvents dlgFileSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuFileOpenInputData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSaveInputData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMRU As System.Windows.Forms.ToolStripMenuItem

#Region "1.  *    *    *    *   Variables   *    *    *    *    *    *    *    *    *    *    *    *    *"
    Private IsInitialising As Boolean

    Private mS As cSectionProperties
    Private mSectPropsData As cSectionPropertiesData

    'User Defined Variables for Single Web Shear
    Private mFyf As Double 'Yield Strength of Flange(s) (ksi or MPa)
    Private mFyw As Double 'Yield Strength of Web (ksi or MPa)
    Private mNbearing As Double 'Length of Bearing Parallel to Beam Axis
    Private mkflange As Double 'Distance between outer face of flange and toe of web fillet (in or mm)
    Private mUnbraced_L As Double 'Unbraced Length   (in or mm)

    Private mFlangeForce As Double 'Magnitude of force

    Private mMua_WSB As Double 'Factor in Eqn 9.4-21, used with web local buckling (WSB)

    Private mMyield As Double 'Flexural strength for initiation of yielding (kip-in or kN-mm)
    Private mCr_J10 As Double 'Cr used in shear web buckling from chapter J10

    Private mDesignMethod As String

    ''' <summary>
    ''' There is one limit per check case. LWY splits into span and end, WC into span and two end
    ''' cases, and WSB into two cases. Each limit pairs with the mIR_ field of the same suffix, so
    ''' adding a case means adding both fields.
    ''' </summary>
    Private mPlimLFB As Double
    Private mPlimLWYspan As Double
    Private mPlimLWYend As Double
    Private mPlimWCspan As Double
    Private mPlimWCend1 As Double
    Private mPlimWCend2 As Double
    Private mPlimWSB1 As Double
    Private mPlimWSB2 As Double
    Private mPlimCBW As Double

    Private mEq_6_7_notreq As Boolean

    ' *    *    *    *    *    *    *
    '  Allowable Strength Factors Phi & Omega  WSB
    '   (4 factors differ from other sections)
    '* ----------*----------*
    Private mPhi_1 As Double
    ''' <summary>
    ''' mPhi_n and mOmega_n hold the factors in use for set n, matching txtPhi_n/txtOmega_n and the
    ''' CONPhi_n/CONOmega_n defaults. Under LRFD the nominal strength is multiplied by Phi, and
    ''' under ASD it is divided by Omega. For example, a nominal 100 gives 90 with Phi 0.9, and 100
    ''' / 1.67 ≈ 59.9 with Omega 1.67.
    ''' </summary>
    Private mOmega_1 As Double
    Private mPhi_2 As Double
    Private mOmega_2 As Double
    Private mPhi_3 As Double
    Private mOmega_3 As Double
    Private mPhi_4 As Double
    Private mOmega_4 As Double
    Private mPhi_5 As Double
    Private mOmega_5 As Double

    'Data Verifications
    Private Const CONPhi_1 As Double = 0.9#, CONOmega_1 As Double = 1.67
    ''' <summary>
    ''' Every default pair keeps Phi × Omega near 1.5: 0.9 × 1.67 = 1.503, 1 × 1.5 = 1.5, 0.75 × 2 =
    ''' 1.5 and 0.85 × 1.76 = 1.496. Editing one member of a pair without the other breaks that
    ''' relation. Sets 1 and 5 carry the same values but stay separate constants, so each set can be
    ''' changed alone.
    ''' </summary>
    Private Const CONPhi_2 As Double = 1, CONOmega_2 As Double = 1.5
    Private Const CONPhi_3 As Double = 0.75, CONOmega_3 As Double = 2
    Private Const CONPhi_4 As Double = 0.85, CONOmega_4 As Double = 1.76
    Private Const CONPhi_5 As Double = 0.9, CONOmega_5 As Double = 1.67

    'Nonstandard or Standard W Section
    Private mIsNonStandard As Boolean

    'User Defined Variables for Single Web Shear

    Private mIR_LFB As Double
    ''' <summary>
    ''' Interaction ratios, one per mPlim limit above with the same suffix. lblIR_LWY, lblIR_WC and
    ''' lblIR_WSB each have a single label for checks that hold more than one ratio here.
    ''' </summary>
    Private mIR_LWYspan As Double
    Private mIR_LWYend As Double
    Private mIR_WCspan As Double
    Private mIR_WCend1 As Double
    Private mIR_WCend2 As Double
    Private mIR_WSB1 As Double
    Private mIR_WSB2 As Double
    Private mIR_CBW As Double

    Private mCalcDetails As String


    ''' <summary>
    ''' This is the steel modulus in ksi. A Short holds at most 32767, so this value fits, but a
    ''' modulus in MPa (about 200000) would overflow this type.
    ''' </summary>
    Private Const mE_Young As Short = 29000 'Modulus of elasticity

    Private mTitle As String
    Private mLoadUnits As String

    ' Factors to Convert Inches to SI (Multiply Inch by Factor to Convert)
    Private mcvL As Double 'inches to mm
    Private mcvA As Double 'in^2 to mm^2
    Private mcvP As Double 'kips to kN
    Private mcvF As Double
    Private mcvM As Double

    Private mUserSectionCancelled As Boolean
    Private mRegisteredUser As String

    Private mchrOmega As String
    Private mchrPhi As String

#End Region

End Class
End Namespace
