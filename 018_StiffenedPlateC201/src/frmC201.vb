' Declares the window of a stiffened plate strength check: the controls for choosing a section,
' entering plate, stiffener and load data, showing per-check results, plotting and printing, plus
' the private fields that hold parsed inputs, derived stresses, interaction ratios, partial
' factors and application details. The constructor builds the controls between two assignments of
' mIsInitialising, so that flag is True only while InitializeComponent runs. Dispose releases the
' component container before handing off to the base form. Every field below is private, so it can
' be read or written only by code inside this partial class.
Imports SecureOnCloudClient
Imports StiffenedPlateC201.modGlobal
Imports StiffenedPlateC201.clsResultsString

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmC201

    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Setting the flag before InitializeComponent means any event raised while controls get their
    ''' initial values runs while mIsInitialising is True, and resetting it afterwards marks later
    ''' events as coming from the user.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        mIsInitialising = True
        InitializeComponent()
        mIsInitialising = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' must not be touched; only the base class cleanup runs then.
            If disposing Then
                ' The container exists only when the form holds components that need it, so the
                ' null check avoids a NullReferenceException on forms without them.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; assigning a new object to one of
    ''' these fields moves the attached handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents lstSections As System.Windows.Forms.ListBox
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblProp1 As System.Windows.Forms.Label
    Friend WithEvents lblPlate1 As System.Windows.Forms.Label
    Friend WithEvents txtPlateThickness As System.Windows.Forms.TextBox
    Friend WithEvents txtBFcentres As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPlateFy As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBF_Fy As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents lblProp2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblProp3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Labels sharing a numeric suffix from 1 to 8 (lblCC, lblCodeOut, lblPassFail) line up as one
    ''' row each, so adding a row means adding all three with the same number.
    ''' </summary>
    Friend WithEvents lblCodeOut1 As System.Windows.Forms.Label
    Friend WithEvents lblCC4 As System.Windows.Forms.Label
    Friend WithEvents lblCC5 As System.Windows.Forms.Label
    Friend WithEvents lblCodeOut2 As System.Windows.Forms.Label
    Friend WithEvents lblCodeOut3 As System.Windows.Forms.Label
    Friend WithEvents lblCC2 As System.Windows.Forms.Label
    Friend WithEvents lblCC3 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblM1Sd As System.Windows.Forms.Label
    Friend WithEvents txt_Lt As System.Windows.Forms.TextBox
    Friend WithEvents txtM1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtVshear As System.Windows.Forms.TextBox
    Friend WithEvents dlgPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCC1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblPassFail1 As System.Windows.Forms.Label
    Friend WithEvents lblPassFail2 As System.Windows.Forms.Label
    Friend WithEvents lblPassFail3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents picPlot As System.Windows.Forms.PictureBox
    Friend WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtRatHole As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCC6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSpan As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmdViewCalcs As System.Windows.Forms.Button
    Friend WithEvents cmdHelp_Lt As System.Windows.Forms.Button
    Friend WithEvents txt_Lk As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSigmaY1 As System.Windows.Forms.Label
    Friend WithEvents lblSigmaX As System.Windows.Forms.Label
    Friend WithEvents lblTau As System.Windows.Forms.Label
    Friend WithEvents txt_tauxy As System.Windows.Forms.TextBox
    Friend WithEvents txtSigmax As System.Windows.Forms.TextBox
    Friend WithEvents txtSigmaY1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_pSd As System.Windows.Forms.TextBox
    Friend WithEvents lbl_pSd As System.Windows.Forms.Label
    Friend WithEvents lblSigmaY2 As System.Windows.Forms.Label
    Friend WithEvents txtSigmaY2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Two radio buttons feed the separate mIsSimple and mIsContinuous fields below, so those
    ''' fields must be kept consistent with whichever option is checked.
    ''' </summary>
    Friend WithEvents optSS As System.Windows.Forms.RadioButton
    Friend WithEvents optCont As System.Windows.Forms.RadioButton
    Friend WithEvents cmdHelp_Se As System.Windows.Forms.Button
    Friend WithEvents txtUserSe As System.Windows.Forms.TextBox
    Friend WithEvents chkUserBe As System.Windows.Forms.CheckBox
    Friend WithEvents txtM2 As System.Windows.Forms.TextBox
    Friend WithEvents lblM2Sd As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblCodeOut5 As System.Windows.Forms.Label
    Friend WithEvents lblCodeOut4 As System.Windows.Forms.Label
    Friend WithEvents lblPassFail6 As System.Windows.Forms.Label
    Friend WithEvents lblPassFail5 As System.Windows.Forms.Label
    Friend WithEvents lblPassFail4 As System.Windows.Forms.Label
    Friend WithEvents lblCodeOut6 As System.Windows.Forms.Label
    Friend WithEvents lblPassFail8 As System.Windows.Forms.Label
    Friend WithEvents lblCodeOut8 As System.Windows.Forms.Label
    Friend WithEvents lblCC8 As System.Windows.Forms.Label
    Friend WithEvents lblPassFail7 As System.Windows.Forms.Label
    Friend WithEvents lblCodeOut7 As System.Windows.Forms.Label
    Friend WithEvents lblCC7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtGammaM As System.Windows.Forms.TextBox
    Friend WithEvents lblGammaM As System.Windows.Forms.Label
    Friend WithEvents cmdViewSectionProps As System.Windows.Forms.Button
    Friend WithEvents mnuHelpContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents txtLgirder As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboSections As System.Windows.Forms.ComboBox
    Friend WithEvents picStresses As System.Windows.Forms.PictureBox
    Friend WithEvents picStressesImage As System.Windows.Forms.PictureBox
    Friend WithEvents mnuHelpPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPo As System.Windows.Forms.Label
    Friend WithEvents chkUse_po As System.Windows.Forms.CheckBox
    Friend WithEvents cmdHelp_po As System.Windows.Forms.Button
    Friend WithEvents lblPo_w As System.Windows.Forms.Label
    Friend WithEvents cmdClearDefinedLoads As System.Windows.Forms.Button
    Friend WithEvents cmdBeamAnalysis As System.Windows.Forms.Button
    Friend WithEvents cmdHelpBeamAnalysis As System.Windows.Forms.Button
#End Region

#Region " Form level declarations"

    ''' <summary>
    ''' Boolean fields start as False, so before the constructor runs this flag reads False.
    ''' </summary>
    Private mIsInitialising As Boolean
    ''' <summary>
    ''' Declared As Object, so member calls on it are late-bound and their names and types are
    ''' checked only at run time.
    ''' </summary>
    Private mS As Object

    ''' <summary>
    ''' Three separate result holders start as Nothing until an instance is assigned to each.
    ''' </summary>
    Private mResults As cVerificationResults
    Private mResults1 As cVerificationResults 'used to store Level-1 verification checkes
    Private mResults2 As cVerificationResults 'used to store Level-2 verification checkes

    Private mTitle As String
    Private mStiffenerType As String
    ''' <summary>
    ''' The explicit False matches the Boolean default.
    ''' </summary>
    Private mHaveSection As Boolean = False
    Private mFy_plate As Double
    Private mFy_BF As Double
    Private mPlateT As Double
    Private mBFcc As Double
    ''' <summary>
    ''' The explicit 0.0 here and on the load and moment fields below matches the default a Double
    ''' field already gets, so these lines change no value.
    ''' </summary>
    Private mVshear As Double = 0.0

    Private mRatHole As Double
    Private mTauXY_Sd As Double
    Private mSigmaX_Sd As Double
    Private mSigmaY1 As Double
    Private mSigmaY2 As Double

    Private mP_Sd As Double = 0.0 'blank press on UI

    Private m_po As Double = 0.0 'blank press on UI

    Private mPlateEffWidth As Double
    Private mSpan As Double
    Private mLt As Double
    Private mLt_max As Double
    Private mLk As Double
    Private mfk_p As Double
    Private mfk_s As Double
    Private mfr_T As Double
    Private mSigmaY_Sd As Double
    Private mSigmaY_Rd As Double
    Private mTau_Rd As Double
    Private mN_Sd As Double = 0.0 'Zero value
    Private mq_Sd1 As Double = 0.0 'For Level-1 calcs
    Private mq_Sd2 As Double = 0.0 'For Level-2 calcs

    Private mMomentM1 As Double = 0.0 'blank value
    Private mMomentM2 As Double = 0.0 'blank value

    'Added 7.0. -----------------
    Private mMomentM1_User As Double
    ''' <summary>
    ''' Each user value pairs with a Boolean flag of the same load (M1, M2, V); all three flags
    ''' start False.
    ''' </summary>
    Private mMomentM2_User As Double
    Private mVshear_User As Double
    Private mIsUserM1 As Boolean
    Private mIsUserM2 As Boolean
    Private mIsUserV As Boolean
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Private mHaveUserLoads As Boolean = False 'Flag indicating if any user loads have been defined
    '---------------------------------

    Private mFlag_po_IsLarge As Boolean 'flag indicating if p_o is > 5 kN/m2

    ''' <summary>
    ''' Begins at zero like the other Double fields.
    ''' </summary>
    Private mZ_star As Double = 0.0

    Private mLgirder As Double
    ''' <summary>
    ''' Two independent Booleans rather than one value, so both could be True or both False unless
    ''' every assignment sets them together.
    ''' </summary>
    Private mIsSimple As Boolean
    Private mIsContinuous As Boolean

    'new 6.0a ------------------------------------
    Private mIsUserSetSe As Boolean
    Private mUserSe As Double
    '----------------------------------------------

    'used to store the highest Moment and Shear used in final assessment
    'added 7.0 --------------------------------------------------
    Private mMaxBMLocation As Int16 '1 = Left patch load, 2 = mid-span, 3 = Right-patch load, 4 = user defined
    ''' <summary>
    ''' Paired with mMaxBMLocation, an Int16 whose comment gives the codes 1 to 4 for where the
    ''' governing moment was found.
    ''' </summary>
    Private mMaxM1 As Double
    Private mMaxM2 As Double

    'used to store Interaction ratios for detailed output
    Private mIRmax As Double 'stores maximum strength interaction ratio, IR_max (to check if IR>1)
    ''' <summary>
    ''' Each ratio starts at zero; a field that is never assigned keeps reading 0.0.
    ''' </summary>
    Private mIR_718 As Double
    Private mIR_719 As Double
    Private mIR_750 As Double
    Private mIR_751 As Double
    Private mIR_752 As Double
    Private mIR_753 As Double
    Private mIR_754 As Double
    Private mIR_755 As Double
    Private mIR_756 As Double
    Private mIR_757 As Double
    Private mIR_759 As Double
    Private mIR_760 As Double
    Private mIR_761 As Double
    Private mIR_762 As Double
    Private mIR_763 As Double
    Private mIR_764 As Double
    Private mIR_758 As Double
    Private mIR_776 As Double
    Private mIR_7_4 As Double
    Private mIR_7_6 As Double
    Private mIR_LTB As Double

    ''' <summary>
    ''' 210000 N/mm2 equals 210 kN/mm2; any stress combined with this value must also be in N/mm2 to
    ''' keep the units consistent.
    ''' </summary>
    Private mE_Young As Double = 210000.0      'Youngs modulus in N/mm2

    'Partial factors ** v7**
    Private mGammaDNV As Double = 1.15
    ''' <summary>
    ''' Partial factors of this kind divide a characteristic resistance: for a yield stress of 355
    ''' N/mm2, mGammaM0 at 1.0 leaves 355, mGammaM2 at 1.1 gives about 322.7 and mGammaDNV at 1.15
    ''' gives about 308.7.
    ''' </summary>
    Private mGammaM0 As Double = 1.0
    Private mGammaM1 As Double = 1.0
    Private mGammaM2 As Double = 1.1

    'local stresses added 7.0 -------------------------
    Private mfb1 As Double 'bending stress at A (va, Ed)
    ''' <summary>
    ''' Same unit basis as mE_Young, N/mm2.
    ''' </summary>
    Private mfb2 As Double 'bending stress at B (va, Ed)
    Private mfb3 As Double 'bending stress at C (va, Ed)
    ''' <summary>
    ''' Starts at zero like the bending stresses above it.
    ''' </summary>
    Private mfvshear As Double

    ''' <summary>
    ''' Starts at zero until a section modulus is assigned.
    ''' </summary>
    Private mWel_MIN As Double
    '--------------------------------------------------

    Private mCalcDetails As String

    ''' <summary>
    ''' String fields start as Nothing, not an empty string, until assigned.
    ''' </summary>
    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mRegisteredUser As String
    Private mAppHelpFileName As String
    Private mHelpAboutMessage As String
    Private mAppHomeDirectory As String

    'Symbols
    Private mchrNeta As String = "ƞ"
    ''' <summary>
    ''' Each symbol is kept as a one-character String, so it joins other text with the &amp;
    ''' operator without conversion.
    ''' </summary>
    Private mchrSigma As String = "σ"
    Private mchrGamma As String = "ɣ"
    Private mchrLambda As String = "λ"
    Private mchrtau As String = "τ"
    Private mchrPsi As String = "Ψ"
    Private mchrBeta As String = "β"

    'New 6.0b. Add SeucreOnCloud temmplate
    Private mClient As SOCClient
    ''' <summary>
    ''' Starts as Nothing until assigned.
    ''' </summary>
    Private mLicenceDataFileName As String

#End Region
End Class
