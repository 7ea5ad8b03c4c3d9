Namespace AISC_360_16_10
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmAISC360_10_joints
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor. Any code placed here that
    ''' needs breakpoints should move to a method without the attribute.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        mIsInitialising = True
        InitializeComponent()
        ' The flag is True only while InitializeComponent runs. Setting control properties there
        ' can raise events on the WithEvents fields, so this is the window in which those events
        ' can tell form construction apart from a user edit. If InitializeComponent throws, the
        ' flag is never cleared.
        mIsInitialising = False
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block means the base form is still disposed if disposing the designer
        ' components throws.
        Try
            ' components stays Nothing when the designer created no container-hosted components,
            ' so it is tested before use.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecentfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents picCHS_Y As System.Windows.Forms.PictureBox
    Friend WithEvents picCHS_X As System.Windows.Forms.PictureBox
    Friend WithEvents picCHS_Kgap As System.Windows.Forms.PictureBox
    Friend WithEvents picCHS_Kolap As System.Windows.Forms.PictureBox
    Friend WithEvents optUnits_UK As System.Windows.Forms.RadioButton
    Friend WithEvents optUnits_US As System.Windows.Forms.RadioButton
    Friend WithEvents optDesignMethodASD As System.Windows.Forms.RadioButton
    Friend WithEvents optDesignMethodLRFD As System.Windows.Forms.RadioButton
    Friend WithEvents txtIn_07 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelpChordStress As System.Windows.Forms.Button
    Friend WithEvents chkCordIsFabricated As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents optStandardSection As System.Windows.Forms.RadioButton
    Friend WithEvents optUserSection As System.Windows.Forms.RadioButton
    Friend WithEvents pnlStandardSections As System.Windows.Forms.Panel
    Friend WithEvents cboSectionBrace2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSectionBrace1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSectionChord As System.Windows.Forms.ComboBox
    Friend WithEvents fraSectionSelection As System.Windows.Forms.GroupBox
#End Region
    Private mIsInitialising As Boolean
    ''' <summary>
    ''' This flag is separate from mIsInitialising and starts True, so loading is treated as in
    ''' progress from construction onward.
    ''' </summary>
    Private mIsLoading As Boolean = True

    ''' <summary>
    ''' Arrays declared without bounds are Nothing until ReDim gives them a size. Reading one before
    ''' that raises a NullReferenceException.
    ''' </summary>
    Private mt() As Double 'Brace thickness           
    Private mH() As Double 'Brace Overall height
    Private mB() As Double 'Brace Overall width
    Private mFy() As Double 'Yield stress
    Private mSect() As cSectionProps 'section properties 
    ''' <summary>
    ''' One As clause types all three names, so each is a cSectionProperties, not the cSectionProps
    ''' used by mSect.
    ''' </summary>
    Private mS_chord0, mS_brace1, mS_brace2 As cSectionProperties
    Private mTheta() As Double ' Brace angle to chord       
    ''' <summary>
    ''' The gap starts at 0 for joint types that have no gap.
    ''' </summary>
    Private mGap As Double = 0 ' Gap   
    Private mOverlapRatio As Double   'Overlap ratio
    Private mLp_Overlap As Double 'length of absence of overlap (calulated)
    ''' <summary>
    ''' The default must keep matching mtype_Y exactly, because the joint type is compared against
    ''' these string constants. "K gap" and "K overlap" include the space.
    ''' </summary>
    Private mJointType As String = "Y" 'Default value
    Private Const mtype_Y As String = "Y"
    Private Const mtype_X As String = "X"
    Private Const mtype_Kgap As String = "K gap"
    Private Const mtype_Kolap As String = "K overlap"
    Private Const mtype_KT As String = "KT"
    ''' <summary>
    ''' These flags all start False and stay False until code sets them. The joint type string is
    ''' held separately in mJointType.
    ''' </summary>
    Private mIs_TY, mIs_X, mIs_Kgap, mIs_Kolap, mIs_2KT As Boolean
    ''' <summary>
    ''' Both start False, so neither section shape is selected until one is set.
    ''' </summary>
    Private mIsRHS, mIsCHS As Boolean
    Private mChordIsFabricated As Boolean = False 'Default value
    ''' <summary>
    ''' A Short covers the stated range of 1 to 3 braces. It starts at 0 until a joint type sets it.
    ''' </summary>
    Private mNumBraces As Short 'number of braces 1 -3
    '     Ductuility
    Private mBeta() As Double 'Ratio of brace width to chord diameter
    Private mBeta_eop() As Double ' Effective Ductuility 
    Private mBeta_eoi() As Double 'for output only
    Private mBeta_eff As Double ' Effective Ductuility (average)
    Private mGamma As Double 'the brace to chord thickness
    Private mNeta() As Double 'Load length factor.
    '        chord stress
    Private mU_chord As Double 'Load ratio  of any compression employed along the chord
    Private m_Qf_CHS As Double  ' To allow for the presence of chord stress
    Private mQf_Kgap_RHS As Double
    Private mQf_TYX_RHS As Double ' To allow for the presence of chord stress --- 
    '     brace buckling
    Private m_CHS_K_CompressionBrace As Short 'Exponent Of ½ Or 1 In The Brace Buckling Interaction Equation For CHS
    Private m_CHS_K_TensionBrace As Short 'Exponent Of 1 In The Brace Yield Interaction Equation For CHS
    Private mP_c() As Double 'Available brace buckiling capacity, varies with beta
    ''' <summary>
    ''' Each text holds the failure mode for the matching mP_c entry. Both arrays need the same
    ''' bounds so that one index describes one case.
    ''' </summary>
    Private mP_c_case() As String 'brace buckiling failure mode(varies with beta)
    Private mMc_ip() As Double 'Available in-plane moment buckiling capacity,varies with beta
    Private mMc_op() As Double 'Available out-plane moment capacity, varies with beta
    ''' <summary>
    ''' This array pairs by index with mMc_ip, and mMc_op_case pairs with mMc_op in the same way.
    ''' </summary>
    Private mMc_ip_case() As String '    in-plane moment buckling failure mode varies with beta
    Private mMc_op_case() As String 'out-plane moment buckling failure mode varies with beta
    ''' <summary>
    ''' These ratios come from the capacities above, so they are only meaningful after those arrays
    ''' are filled.
    ''' </summary>
    Private mP_r() As Double 'maximum joint capacity ratio from basic Pcr & Pyr .
    Private mMr_ip() As Double 'joint capacity ratio from Mc_ip_case
    Private mMr_op() As Double 'joint capacity ratio from Mc_op_case
    ''' <summary>
    ''' The default "UK" selects the unit system before any option button is read.
    ''' </summary>
    Private mUnits As String = "UK" '"S","UK","US" 'Default value
    ''' <summary>
    ''' The default "LRFD" selects the design method before any option button is read.
    ''' </summary>
    Private mDesignMethod As String = "LRFD" 'Default value
    ''' <summary>
    ''' This is a two-dimensional array that needs a ReDim with both bounds before output writes to
    ''' it.
    ''' </summary>
    Private mIR(,) As Double 'interaction ratios for Output;     
    ''' <summary>
    ''' All five share the trailing As Double. They start at 0, so any value multiplied by one of
    ''' them is 0 until the factors are set.
    ''' </summary>
    Private mcvL, mcvA, mcvP, mcvF, mcvM As Double 'to convert values to current units system
    ''' <summary>
    ''' This is the steel modulus in ksi. Because it is an Integer, the / operator still returns a
    ''' Double, but integer division with \ would truncate.
    ''' </summary>
    Private Const mEsteel As Integer = 29000
    ''' <summary>
    ''' These are display symbols held as non-ASCII characters. The source file has to be saved in
    ''' an encoding that keeps them.
    ''' </summary>
    Private Const mchrGamma As String = "Ɣ"
    Private Const mchrBeta As String = "β"
    Private Const mchrTheta As String = "Ɵ"
    Private Const mchrOmega As String = "Ω"
    Private Const mchrPhi As String = "Φ"
    Private Const mchrNeta As String = "η"
    Private mCalcDetails As String = ""
    Private mAppAboutMessage As String   
    ''' <summary>
    ''' A VB Collection indexes from 1, not 0, and this field is Nothing until an instance is
    ''' assigned.
    ''' </summary>
    Private mcMessages As Collection
    Private mVersion As String 
    Private mVersionDate As String
    Private mAppName As String
    Private mAppLegalCopyright As String
    Private mRegisteredUser As String = "R Sample"
    Private mHelpFile As String
    Private mTitle As String
    ''' <summary>
    ''' Printing starts disabled until this flag is set True.
    ''' </summary>
    Private mIsPrintAllowed As Boolean = False

    'Sections
    Private mIsStandardRHS As Boolean
    ''' <summary>
    ''' This starts False, marking that no chord section has been chosen yet.
    ''' </summary>
    Private mIsChordSet As Boolean = False

End Class
End Namespace
