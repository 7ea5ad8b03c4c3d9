Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmBeamAnalysisUnits
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' Stays True for all of InitializeComponent, since setting control properties there can
        ' already raise events on the WithEvents fields. It turns False only once setup has
        ' finished.
        IsInitialising = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitialising = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' components is only created when the designer adds a component that needs a container, so
        ' it can be Nothing here.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Called whether or not Disposing is True, so the base form's cleanup runs on both the
        ' Dispose and finalizer paths.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The fields from here to the end of the region are rewritten by the Windows Form Designer, so
    ''' hand edits here can be lost when the form is next saved in the designer.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBMplot_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBMplot_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBMplotM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCalculator As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBeamIntegrals As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrinter As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_exit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to its events.
    ''' </summary>
    Public dlgPrint As System.Windows.Forms.PrintDialog
    Public WithEvents chkSelfWeight As System.Windows.Forms.CheckBox
    Public WithEvents cmd_moment_x As System.Windows.Forms.Button
    Public WithEvents cmd_shear As System.Windows.Forms.Button
    Public WithEvents pic_cursor As System.Windows.Forms.PictureBox
    Public WithEvents cmd_clear_loads As System.Windows.Forms.Button
    Public WithEvents cmd_add_load As System.Windows.Forms.Button
    Public WithEvents pic_BMD As System.Windows.Forms.PictureBox
    Public WithEvents hsc_cursor As System.Windows.Forms.HScrollBar
    Public WithEvents pic_SFD As System.Windows.Forms.PictureBox
    Public WithEvents pic_comb As System.Windows.Forms.PictureBox
    Friend WithEvents mnuFullReport As ToolStripMenuItem
    Friend WithEvents mnuFullPrint As ToolStripMenuItem
    Friend WithEvents mnuFullPrintPreview As ToolStripMenuItem
    Friend WithEvents mnuSummaryReport As ToolStripMenuItem
    Friend WithEvents mnuSummaryPrint As ToolStripMenuItem
    Friend WithEvents mnuSummaryPrintPreview As ToolStripMenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents cmdDeleteLoadCase As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optBendingMinor As System.Windows.Forms.RadioButton
    Friend WithEvents optBendingMajor As System.Windows.Forms.RadioButton
    Friend WithEvents grdloading As System.Windows.Forms.DataGridView
    Friend WithEvents cmdExit As Button
    Friend WithEvents cmdRefreshSection As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents mnuFileOpen As ToolStripMenuItem
    Friend WithEvents mnuFileSave As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents mnuRecentFilesM As ToolStripMenuItem
    Friend WithEvents dlgOpen As OpenFileDialog
    Friend WithEvents dlgSave As SaveFileDialog
#End Region

	''' <summary>
	''' Defaults to False. The constructor sets it True only around InitializeComponent.
	''' </summary>
	Dim IsInitialising As Boolean

	Dim load_info As String


	Dim mArea As Double
	Dim mIxx As Double
	Dim mIyy As Double
	Dim mIbend As Double
	Dim mSpan As Double
	Dim mLoad_w1 As Double
	Dim mLoad_w2 As Double
	Dim mDist_l1 As Double
	Dim mDist_l2 As Double
	''' <summary>
	''' Short caps these counts at 32,767. With default integer overflow checking, going past that
	''' raises an OverflowException instead of wrapping.
	''' </summary>
	Dim mNode_loads As Short
	Dim mMember_loads As Short
	Dim mLoadcount As Short
	Dim mNode_loadcount As Short
	Dim mHaveLoadError As Boolean
	Dim mLoadsExist As Boolean

	''' <summary>
	''' Holds a non-ASCII character, so the source must be saved in an encoding that keeps it.
	''' </summary>
	Dim mchrDelta As String = "Δ"



	Dim ec_start As String
	Dim ec_end As String
	Dim ec As String

	''' <summary>
	''' Nothing until sized with ReDim, so reading an element before then throws.
	''' </summary>
	Dim loadcomb(,) As Double
	Dim array_count As Short

	Dim mLoadType As String
	Dim mLoadKey As Single
	''' <summary>
	''' Microsoft.VisualBasic.Collection indexes from 1, not 0, and adding a string key that is
	''' already present raises an error.
	''' </summary>
	Private mcLoads As New Collection
	Private mcLoadsAnalysis As New Collection
	Private mLoadSelfWeight As BeamLoad
	''' <summary>
	''' Short as well, so the same 32,767 ceiling and overflow rule applies.
	''' </summary>
	Dim i_points As Short
	'Declare and initialise variables
	'UPGRADE_WARNING: Lower bound of array SF_tot was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE5-A3E7-4704-8C35-2A88CC071558"'
	Dim SF_tot() As Double
	'UPGRADE_WARNING: Lower bound of array BM_tot was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE5-A3E7-4704-8C35-2A88CC071558"'
	Dim BM_tot() As Double
	'UPGRADE_WARNING: Lower bound of array delta_tot was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE5-A3E7-4704-8C35-2A88CC071558"'
	Dim delta_tot() As Double
	'UPGRADE_WARNING: Lower bound of array rotation_tot was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE5-A3E7-4704-8C35-2A88CC071558"'
	Dim rotation_tot() As Double
	Dim max_mom_loc As Short
	Dim mMaxSF As Double
	Dim mMaxBM As Double
	Dim mMaxDefn As Double
	'Other variables
	Const pi As Single = 3.1416
	'UPGRADE_WARNING: Lower bound of array NLD was changed from 1,1 to 0,0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE5-A3E7-4704-8C35-2A88CC071558"'
	Dim NLD(,) As Double 'Nodal load effects solutions
	'UPGRADE_WARNING: Lower bound of array MLD was changed from 1,1 to 0,0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE5-A3E7-4704-8C35-2A88CC071558"'
	Dim MLD(,) As Double 'Member load effects solutions
	'UPGRADE_WARNING: Lower bound of array ND was changed from 1,1 to 0,0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE5-A3E7-4704-8C35-2A88CC071558"'
	Dim ND(,) As Double
	'UPGRADE_WARNING: Lower bound of array nodal_load was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE5-A3E7-4704-8C35-2A88CC071558"'
	Dim nodal_load() As Double
	Dim mGravity As Double
	Dim period As Double

	Dim mYoungsModulus As Double
	Dim mUnits As String
	Dim mcvL As Single
	Dim mcvL2 As Single
	Dim mcvL4 As Single
	Dim mcvMass As Single
	Dim mwSteel As Single
	''' <summary>
	''' Field initializers run after MyBase.New and before the rest of the constructor body, so this
	''' is already False when InitializeComponent runs.
	''' </summary>
	Dim mAddSelfWeight As Boolean = False
	Dim mS As cSectionProperties

	Dim mRegisteredUser As String
	Dim mFooter1 As String
	Dim mFooter2 As String
	Dim mFooter3 As String


	Dim mBMplot As Short
	Dim mIsPrintPreview As Boolean

	Dim mPrintFull As Boolean


	Dim mgrdLoading_row As Integer
	Dim mgrdLoading_col As Integer


	Dim mCurrentInputDataFile As String

	''' <summary>
	''' Declared As Object, and Option Strict is not switched on here, so member calls on these are
	''' bound at run time. A missing member shows up then as an exception, not as a build error.
	''' </summary>
	Dim mCallingObject As Object
	Dim mCallingForm As Object
End Class
