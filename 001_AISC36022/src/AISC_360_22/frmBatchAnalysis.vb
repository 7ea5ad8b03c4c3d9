' Declares the state and the control fields of a Windows Forms dialog, as one part of a partial
' class. At construction it creates a section-properties data object, sets a Boolean flag to False
' and stores two Greek letters as strings. The constructor then calls InitializeComponent. Dispose
' releases the components container before handing off to the base Form. The rest of the file
' declares the menus, tabs, list boxes, radio buttons, labels and picture boxes as WithEvents
' fields.
Option Strict Off
Option Explicit On

Imports UserData_NET

Namespace AISC_360_22
Partial Friend Class frmBatchAnalysis
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Each form instance gets its own cSectionPropertiesData, created when the form object is
	''' built and before InitializeComponent runs, so the field is never Nothing in later code
	''' unless it is reassigned.
	''' </summary>
	Dim mSectData As New cSectionPropertiesData
	''' <summary>
	''' Starts False on every new form and is changed only by code that assigns it.
	''' </summary>
	Dim mDesignToAISConly As Boolean = False
	''' <summary>
	''' The Omega and Phi characters are public string fields, so callers can reuse them in labels
	''' or output text; being fields, each form instance holds its own copy and could be given
	''' different values.
	''' </summary>
	Public mchrOmega As String = "Ω"
	Public mchrPhi As String = "Φ"

	''' <summary>
	''' InitializeComponent has to run here before any of the WithEvents control fields below are
	''' used, because until then they are Nothing.
	''' </summary>
	<DebuggerNonUserCode()> Public Sub New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' The components container is disposed only on an explicit Dispose call (Disposing True), not
	''' during finalization. The Nothing check covers a form whose container was never created.
	''' MyBase.Dispose is called on both paths so the base Form still releases its own resources.
	''' </summary>
	<DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	'Usado por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Declaring the controls WithEvents lets Handles clauses bind to their events, and making them
	''' Public lets other code reach them directly.
	''' </summary>
	Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnu1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuBarMRU As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents picPoint As System.Windows.Forms.PictureBox
	Public WithEvents picUDL As System.Windows.Forms.PictureBox
	Public WithEvents picTrap As System.Windows.Forms.PictureBox
	Public WithEvents picMoment As System.Windows.Forms.PictureBox
	Public WithEvents _tabLoading_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents _tabLoading_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents tabLoading As System.Windows.Forms.TabControl
	Public WithEvents lstWarningsDataCheck As System.Windows.Forms.ListBox
	Public WithEvents lblInstructions1 As System.Windows.Forms.Label
	Public WithEvents _TabHelp_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents _TabHelp_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents lblInstructionsOut As System.Windows.Forms.Label
	Public WithEvents _TabHelp_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lstBasicLoads As System.Windows.Forms.ListBox
	Public WithEvents _TabHelp_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents TabHelp As System.Windows.Forms.TabControl
	Public WithEvents lstWarnings As System.Windows.Forms.ListBox
	Public WithEvents Combo_sect As System.Windows.Forms.ComboBox
	Public WithEvents lstSections As System.Windows.Forms.ListBox
	Public WithEvents lstErrors As System.Windows.Forms.ListBox
	Public WithEvents pic_comb As System.Windows.Forms.PictureBox
	''' <summary>
	''' The start and end frames each hold four radio buttons with the same S, N, F and P suffixes,
	''' one set for each member end.
	''' </summary>
	Public WithEvents Opt_ec_end_S As System.Windows.Forms.RadioButton
	Public WithEvents Opt_ec_end_N As System.Windows.Forms.RadioButton
	Public WithEvents Opt_ec_end_F As System.Windows.Forms.RadioButton
	Public WithEvents Opt_ec_end_P As System.Windows.Forms.RadioButton
	Public WithEvents frame_ec_end As System.Windows.Forms.GroupBox
	Public WithEvents Opt_ec_start_S As System.Windows.Forms.RadioButton
	Public WithEvents Opt_ec_start_N As System.Windows.Forms.RadioButton
	Public WithEvents Opt_ec_start_F As System.Windows.Forms.RadioButton
	Public WithEvents Opt_ec_start_P As System.Windows.Forms.RadioButton
	Public WithEvents frame_ec_start As System.Windows.Forms.GroupBox
	Public WithEvents txt_span As System.Windows.Forms.TextBox
	Public WithEvents lblUnits As System.Windows.Forms.Label
	Public WithEvents lblInstructions As System.Windows.Forms.Label
	Public WithEvents _lbl_memb_5 As System.Windows.Forms.Label
	Public WithEvents _lbl_memb_4 As System.Windows.Forms.Label
	Public WithEvents _lbl_memb_3 As System.Windows.Forms.Label
	Public WithEvents _lbl_memb_2 As System.Windows.Forms.Label
	Public WithEvents _lbl_memb_1 As System.Windows.Forms.Label
	Public WithEvents lblLine As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lbl_section As System.Windows.Forms.Label
	''' <summary>
	''' The image boxes come in start and end pairs for the s, f and p suffixes only; there is no
	''' pair for N.
	''' </summary>
	Public WithEvents im_ec_end_s As System.Windows.Forms.PictureBox
	Public WithEvents im_ec_st_s As System.Windows.Forms.PictureBox
	Public WithEvents im_ec_end_f As System.Windows.Forms.PictureBox
	Public WithEvents im_ec_st_f As System.Windows.Forms.PictureBox
	Public WithEvents im_ec_end_p As System.Windows.Forms.PictureBox
	Public WithEvents im_ec_st_p As System.Windows.Forms.PictureBox
	Public WithEvents _lbl_gen_3 As System.Windows.Forms.Label
End Class
End Namespace
