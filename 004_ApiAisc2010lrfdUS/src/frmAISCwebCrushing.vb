' Windows Forms dialog class holding its designer-built controls and the private state for a set
' of steel section checks. Five numbered Phi/Omega text boxes share index numbers with five
' mPhi_n/mOmega_n field pairs, whose defaults come from the CONPhi_n/CONOmega_n constants. The
' fields include the section properties, flange and web yield values, bearing length and nine
' mPlim limit values. Each limit value has an mIR value with the same suffix. Unit conversion
' factors and a calculation-details string are kept alongside, so one instance carries one check's
' inputs and results.
Option Strict Off
Option Explicit On

Imports SectionPropertiesNET.cSectionGeneral
Imports SectionPropertiesNET.cSectionProperties

Imports ApiAisc2010lrfdUS.cDistributedLoad

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAISCwebCrushing
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Raises IsInitialising for exactly the span of InitializeComponent, so any handler that reads
	''' it can skip work while the designer is setting control values.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitialising = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Cleared only after every control exists; from here on, changes to control values come
		' from code or the user.
		IsInitialising = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only on an explicit Dispose, not when finalization calls
		' this with False.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form is disposed in both cases, so its own handles are freed even when
		' components is Nothing.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnufile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintOutput As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSetFactors As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdReset As System.Windows.Forms.Button
    Public WithEvents cmdApply As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents txtOmega_5 As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_5 As System.Windows.Forms.TextBox
    Public WithEvents txtOmega_4 As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_4 As System.Windows.Forms.TextBox
    Public WithEvents txtOmega_3 As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_3 As System.Windows.Forms.TextBox
    Public WithEvents txtOmega_2 As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_2 As System.Windows.Forms.TextBox
    Public WithEvents txtOmega_1 As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_1 As System.Windows.Forms.TextBox
    Public WithEvents lblErrorFactors As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents cmdUserSection As System.Windows.Forms.Button
	Friend WithEvents cmdVeiwCalcDetails As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' Default False; it is True only inside the constructor, so it can tell designer setup from
    ''' later edits.
    ''' </summary>
    Dim IsInitialising As Boolean

    Private mS As cSectionProperties
    Private mFyf As Double
    Private mFyw As Double
    Private mNbearing As Double

    Private mkflange As Double
    Private mUnbraced_L As Double

    Private mFlangeForce As Double
    Private mMua_WSB As Double
    Private mMyield As Double

    Private mCr_J10 As Double
    Private mDesignCode As String
    Private mDesignMethod As String

    Private mPlimLFB As Double
    Private mPlimLWYspan As Double
    Private mPlimLWYend As Double
    Private mPlimWCspan As Double
    Private mPlimWCend1 As Double
    Private mPlimWCend2 As Double
    Private mPlimWSB1 As Double
    Private mPlimWSB2 As Double
    Private mPlimCBW As Double
    ''' <summary>
    ''' Set independently of the limit values, so one result can be flagged without changing its
    ''' number.
    ''' </summary>
    Private mEq_6_7_notreq As Boolean     'applies only if J10.11a doesn't apply but J10.11 does

    ''' <summary>
    ''' Working factors, one Phi and one Omega per numbered check, in the same order as the text
    ''' boxes and the CONPhi_n/CONOmega_n defaults.
    ''' </summary>
    Private mPhi_1, mOmega_1 As Double
    Private mPhi_2, mOmega_2 As Double
    Private mPhi_3, mOmega_3 As Double
    Private mPhi_4, mOmega_4 As Double
    Private mPhi_5, mOmega_5 As Double

    ''' <summary>
    ''' Default factors by index, e.g. check 1 uses Phi 0.9 and Omega 1.67, and check 3 uses Phi
    ''' 0.75 and Omega 2.0.
    ''' </summary>
    Const CONPhi_1 As Double = 0.9
    Const CONOmega_1 As Double = 1.67

    Const CONPhi_2 As Double = 1.0

    Const CONPhi_3 As Double = 0.75
    Const CONOmega_3 As Double = 2.0

    Const CONPhi_4 As Double = 0.85
    Const CONOmega_4 As Double = 1.76

    Const CONPhi_5 As Double = 0.9
    Const CONOmega_5 As Double = 1.67

    Private mIsNonStandard As Boolean

    ''' <summary>
    ''' One ratio per limit value above, matched by the same suffix, e.g. mIR_WCend1 belongs with
    ''' mPlimWCend1.
    ''' </summary>
    Private mIR_LFB As Double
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
    ''' Declared as Short; 29000 stays within Short's upper bound of 32767.
    ''' </summary>
    Private Const mE_Young As Short = 29000

    Private mTitle As String

    Private mLoadUnits As String
    ''' <summary>
    ''' Each factor is stored per one unit of user input, so values must be scaled by it before
    ''' mixing with quantities in other units.
    ''' </summary>
    Private mcvL As Double 'mm/input
    Private mcvA As Double 'mm2/input
    Private mcvP As Double 'kN/input
    Private mcvF As Double 'force /input
    Private mcvM As Double 'force_length /input

    Private mUserSectionCancelled As Boolean
    Private mRegisteredUser As String 'get and store from frmAbout
    ''' <summary>
    ''' Kept as strings so labels and report text can show the factor symbols without building them
    ''' each time.
    ''' </summary>
    Private mchrOmega As String = "Ω"
    Private mchrPhi As String = "Ø"

End Class
