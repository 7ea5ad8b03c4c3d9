' Code behind for the main form: the constructor sets default values for the form's own fields
' before the designer builds the controls, and Dispose releases the component container. Field
' defaults are assigned first so that anything reading them while InitializeComponent runs sees
' set values. IsInitialising is True only for the duration of InitializeComponent. The rest of the
' file declares the menu items, labels, lists, buttons and input boxes as WithEvents fields, so
' that handlers using Handles clauses are tied to whichever control each field holds.
Option Strict Off
Option Explicit On

Imports ExtendedRichTextbox



Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' DebuggerNonUserCode makes the debugger treat this constructor as non-user code, so stepping
	''' passes over it when only user code is being debugged.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()
		' Created before InitializeComponent, so mS is not Nothing when the controls are built.
		mS = New cSectionProperties()
		' Both flags start False, so neither option is in effect until something sets it.
		mIs_Use_6322_4 = False
		mIs_Use_6312_4 = False
		' Numeric defaults for the mGamma fields. They are plain Double values with no range check
		' here, so whatever later assigns them must keep them sensible.
		mGammaRt = 1.05
		mGammaRc = 1.18
		mGammaRb = 1.05
		mGammaRv = 1.05
		mGammafG1 = 1.3
		mGammaRh = 1.25
		' The selection starts at "ALL", mReverseOrder starts at False, and mClient starts empty.
		mSelectedShape = "ALL"
		mReverseOrder = False
		mClient = Nothing
		' Setting IsInitialising around InitializeComponent lets any code that checks the flag
		' tell that control values are still being set by the designer rather than by the user.
		IsInitialising = True
		InitializeComponent()
		IsInitialising = False
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True when Dispose is called directly and False from the finalizer; managed
		' components are released only in the first case.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form's Dispose is called in both cases, so the window handle and the child
		' controls are always released.
		MyBase.Dispose(Disposing)
	End Sub
	
	''' <summary>
	''' Each WithEvents field is Nothing until a control is assigned; assigning a different control
	''' moves the field's Handles-bound event handlers to the new one.
	''' </summary>
	Public WithEvents _mnufile_6 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnufileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintMSWord As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuprintM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTubularJoints As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_calc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAppxK As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWebTransverse As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents lstWarnings As System.Windows.Forms.ListBox
	Public WithEvents lstErrors As System.Windows.Forms.ListBox
	Public WithEvents Lbl_LstWarnings As System.Windows.Forms.Label
	Public WithEvents lbl_lstErrors As System.Windows.Forms.Label
	Public WithEvents fraMessages As System.Windows.Forms.GroupBox
	Public WithEvents lbl_res_36 As System.Windows.Forms.Label
	Public WithEvents lbl_res_35 As System.Windows.Forms.Label
	Public WithEvents lbl_res_34 As System.Windows.Forms.Label
	Public WithEvents lbl_res_33 As System.Windows.Forms.Label
	Public WithEvents lbl_res_32 As System.Windows.Forms.Label
	Public WithEvents lblPass_Fail_5 As System.Windows.Forms.Label
	Public WithEvents lbl_res_31 As System.Windows.Forms.Label
	Public WithEvents lbl_res_30 As System.Windows.Forms.Label
	Public WithEvents lbl_res_27 As System.Windows.Forms.Label
	Public WithEvents lbl_res_28 As System.Windows.Forms.Label
	Public WithEvents lbl_res_29 As System.Windows.Forms.Label
	Public WithEvents lblVy_IR As System.Windows.Forms.Label
	Public WithEvents _Frame1_2 As System.Windows.Forms.GroupBox
	Public WithEvents lblSecRd_0 As System.Windows.Forms.Label
	Public WithEvents _Frame1_3 As System.Windows.Forms.GroupBox
	Public WithEvents optManufacture_0 As System.Windows.Forms.RadioButton
	Public WithEvents optManufacture_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Frame2_1 As System.Windows.Forms.Panel
	Public WithEvents lstSections As System.Windows.Forms.ListBox
	Public WithEvents cmdUserSection As System.Windows.Forms.Button
	Public WithEvents cmd_test_sec As System.Windows.Forms.Button
	Public WithEvents Combo_sect As System.Windows.Forms.ComboBox
	Public WithEvents _lblLine_6 As System.Windows.Forms.Label
	Public WithEvents _lblLine_5 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_19 As System.Windows.Forms.Label
	Public WithEvents lblsection As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_18 As System.Windows.Forms.Label
	Public WithEvents lblGrade As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_22 As System.Windows.Forms.Label
	Public WithEvents lbl_Fy As System.Windows.Forms.Label
	Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Text boxes hold raw strings; any numeric use needs conversion, which Option Strict Off
    ''' allows to happen implicitly.
    ''' </summary>
    Public WithEvents txtCHSinput_1 As System.Windows.Forms.TextBox
    Public WithEvents txtCHSinput_0 As System.Windows.Forms.TextBox
	Public WithEvents cmdCalcCm As System.Windows.Forms.Button
	Public WithEvents _lblLine_4 As System.Windows.Forms.Label
	Public WithEvents _lblLine_3 As System.Windows.Forms.Label
	Public WithEvents _lblCHS_2 As System.Windows.Forms.Label
	Public WithEvents _lblCHS_1 As System.Windows.Forms.Label
	Public WithEvents _lblCHS_0 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_26 As System.Windows.Forms.Label
	Public WithEvents fraCHSdata As System.Windows.Forms.Panel
End Class
