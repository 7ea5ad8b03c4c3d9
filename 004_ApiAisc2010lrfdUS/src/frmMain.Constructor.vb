' Part of the main form: it builds the form and declares its menu items, group boxes, lists,
' buttons, labels and radio buttons. The constructor sets the selection state first, then builds
' the controls inside a window where IsInitialising is True. Option Strict Off allows late binding
' and implicit narrowing conversions in this partial class.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports UserDataNET
Imports ApiAisc2010lrfdUS.modMemberClass

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		' The base Form must be constructed before any field or control on it is touched.
		MyBase.New()
		' These defaults are set before InitializeComponent runs, so anything that reads them
		' while the controls are being created sees "ALL", not reversed, and no client.
		mSelectedShape = "ALL"
		mReverseOrder = False
		mClient = Nothing
		' IsInitialising is True only while InitializeComponent runs, so code that reads it can
		' tell designer set-up apart from later user actions.
		IsInitialising = True
		InitializeComponent()
		IsInitialising = False
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only for an explicit Dispose call. Managed components are released
		' only then, because on the finalizer path they may already be finalized.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base class is called on both paths so that the Form releases its own window handle
		' and resources.
		MyBase.Dispose(Disposing)
	End Sub
	
	''' <summary>
	''' WithEvents lets handlers be bound to these controls with Handles clauses, and rebinds those
	''' handlers whenever a field is reassigned.
	''' </summary>
	Public WithEvents mnufileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFactors As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintWord As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuprintM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnu_calc As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuWebCrippling As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAngleSection As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAPIjoints As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuConvert As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents lstErrors As System.Windows.Forms.ListBox
	Public WithEvents lstWarnings As System.Windows.Forms.ListBox
	Public WithEvents lbl_lstErrors As System.Windows.Forms.Label
	Public WithEvents Lbl_LstWarnings As System.Windows.Forms.Label
	Public WithEvents fraMessages As System.Windows.Forms.GroupBox
	Public WithEvents cmdMoreData As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cmdViewSection As System.Windows.Forms.Button
	Public WithEvents cmdDisplaySectProps As System.Windows.Forms.Button
	''' <summary>
	''' The _0 and _1 suffixes give the two choices of one option; fraRolledWelded is the panel
	''' declared just after them.
	''' </summary>
	Public WithEvents optManufacture_0 As System.Windows.Forms.RadioButton
	Public WithEvents optManufacture_1 As System.Windows.Forms.RadioButton
	Public WithEvents fraRolledWelded As System.Windows.Forms.Panel
	Public WithEvents lstSections As System.Windows.Forms.ListBox
	Public WithEvents cmdUserSection As System.Windows.Forms.Button
	Public WithEvents Combo_sect As System.Windows.Forms.ComboBox
	Public WithEvents _lblLine_5 As System.Windows.Forms.Label
	Public WithEvents _lblLine_4 As System.Windows.Forms.Label
	Public WithEvents Lbl_sec_data_19 As System.Windows.Forms.Label
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents lblsection As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents lblGrade As System.Windows.Forms.Label
	Public WithEvents Label30 As System.Windows.Forms.Label
	Public WithEvents lbl_Fy As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents picPhiNonstandard As System.Windows.Forms.PictureBox
	Public WithEvents cmdBatchAnalysis As System.Windows.Forms.Button
	Public WithEvents optBendingFlange_1 As System.Windows.Forms.RadioButton
	Public WithEvents optBendingFlange_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraSingleSymBendingC As System.Windows.Forms.GroupBox
	Public WithEvents lstSteel As System.Windows.Forms.ListBox
	''' <summary>
	''' The optUnits, optHydro and optBendingFlange fields are also numbered pairs of radio buttons,
	''' each pair standing for one two-way choice.
	''' </summary>
	Public WithEvents optUnits_1 As System.Windows.Forms.RadioButton
	Public WithEvents optUnits_0 As System.Windows.Forms.RadioButton
	Public WithEvents optHydro_0 As System.Windows.Forms.RadioButton
	Public WithEvents optHydro_1 As System.Windows.Forms.RadioButton
	Public WithEvents cmdHydroData As System.Windows.Forms.Button
	Public WithEvents fraHydrostatic As System.Windows.Forms.GroupBox
End Class
