' Declares the designer-managed half of a Windows Forms class: its menu items, check boxes,
' buttons, labels, list, print dialogs and debug text box, plus the constructor and Dispose that
' set up and release them. It also holds private state for paging, support and load counters,
' fixed index constants and two numeric arrays. All of these stay at their default values until
' other parts of the class use them. With Option Strict Off, implicit narrowing conversions and
' late binding compile, while Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_calc_forces
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' The base Form constructor runs first and InitializeComponent second; reference fields such
	''' as the controls below are Nothing until something assigns them.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call, so managed components are released
		' there and not on the finalizer path.
		If Disposing Then
			' The container may never have been created, so it is checked for Nothing before use.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs whatever the flag is, so the form's own handle and resources are
		' always released.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets Handles clauses bind to these fields, and assigning a new object to a field
	''' moves those handlers onto it.
	''' </summary>
	Public WithEvents mnuResults_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuResults_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuResults_3 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuResults_4 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuResultsM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintIndividualReports As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintPreview_full As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintPreview_shear As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuNewLoading As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnu_exit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents chkPrintShearFlow As System.Windows.Forms.CheckBox
    Public WithEvents chk_definitions As System.Windows.Forms.CheckBox
    Public WithEvents chk_BMD As System.Windows.Forms.CheckBox
    Public WithEvents chk_general_rpt As System.Windows.Forms.CheckBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmd_view_plots As System.Windows.Forms.Button
    Public WithEvents lst_reactions As System.Windows.Forms.ListBox
    Public WithEvents cmd_von_mises As System.Windows.Forms.Button
    Public WithEvents lbl_max_fv As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents lbl_max_comb As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents lbl_max_fb As System.Windows.Forms.Label
    Public WithEvents lbl_max_fa As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdClearAnalysis As System.Windows.Forms.Button
    Public WithEvents cmdToGeometry As System.Windows.Forms.Button
    Public WithEvents cmd_new_load As System.Windows.Forms.Button
    ''' <summary>
    ''' Friend members are reachable only from within the same assembly, unlike the Public fields
    ''' above.
    ''' </summary>
    Friend WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFullReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShearFlowInRing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDefinitionDiagrams As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview_definition As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MSWordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMSWord_full As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMSWord_shear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents txt2Ddebug As System.Windows.Forms.RichTextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuContexCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextPaste As System.Windows.Forms.ToolStripMenuItem
#End Region

    ''' <summary>
    ''' The flag starts False, while the two Integer page fields start at 0.
    ''' </summary>
    Private mIsPrintPreview As Boolean = False
    Private mPageNumber As Integer
    Private mPageCount As Integer

    ''' <summary>
    ''' Short counters hold -32768 to 32767, so a value past 32767 overflows instead of growing.
    ''' </summary>
    Private mSupport As Short
    Private mLoadCount As Short
    Private mNodeLoads As Short
    Private mMemberLoads As Short
    Private mNodeLoadCount As Short

    ''' <summary>
    ''' This is the same value as Math.PI to the digits shown.
    ''' </summary>
    Private Const mPi As Double = 3.141592653589793

    Private Const conNODE_X As Short = 1
    Private Const conNODE_Y As Short = 2
    ''' <summary>
    ''' conCOMBCASE equals conNODE_Y at 2, so a mix-up between the two groups still compiles and
    ''' gives no error.
    ''' </summary>
    Private Const conCOMBCASE As Short = 2
    Private Const conCOMBLOAD As Short = 3
    Private Const conCOMBTHETA As Short = 4
    Private Const conCOMBPHI As Short = 5
    Private Const conCOMBPHASE As Short = 6

    ''' <summary>
    ''' This starts as Nothing, not as an empty string.
    ''' </summary>
    Private mCalcdetails As String
    ''' <summary>
    ''' Both arrays are declared as two-dimensional with no bounds, so they are Nothing until a
    ''' ReDim sizes them, and indexing them before that throws.
    ''' </summary>
    Private NLD(,) As Double
    Private MLD(,) As Double

End Class
