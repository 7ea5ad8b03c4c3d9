' Form for entering loads on a 2D frame, with node and member loads on tabbed data grids, picture
' boxes and labels, and buttons to clear or delete loads, return to geometry or start analysis.
' The constructor builds the controls before any other code can use them, and Dispose releases the
' components container before the base cleanup. Fields below the controls hold the self weight
' loads, the state used while grids are edited, and unsized arrays of frame analyzer data.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm2DLoading
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Every control field declared below stays Nothing until InitializeComponent assigns it, so no
	''' code may touch them before this constructor finishes.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Owned components are released only on an explicit Dispose call (Disposing True), not on
		' the finalizer path, where other managed objects may already be gone.
		If Disposing Then
			' components stays Nothing when the form holds no component that needs it, and this
			' check avoids a null reference in that case.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs on both paths, so the form's own handle and child controls are always
		' released.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuBar As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuViewNodes As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuViewMembers As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuViewSupports As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuViewM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuViewStructure As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCalculator As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuHTMLhelp_1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnu_exit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents _img_node_load_0 As System.Windows.Forms.PictureBox
	Public WithEvents _tabLoads_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents cmdDeleteMemberLoad As System.Windows.Forms.Button
	Public WithEvents img_memb_load_3 As System.Windows.Forms.PictureBox
	Public WithEvents img_memb_load_2 As System.Windows.Forms.PictureBox
	Public WithEvents img_memb_load_1 As System.Windows.Forms.PictureBox
	Public WithEvents img_memb_load_0 As System.Windows.Forms.PictureBox
	Public WithEvents lbl_memb_1 As System.Windows.Forms.Label
	Public WithEvents lbl_memb_2 As System.Windows.Forms.Label
	Public WithEvents lbl_memb_3 As System.Windows.Forms.Label
	Public WithEvents lbl_memb_4 As System.Windows.Forms.Label
	Public WithEvents lbl_memb_5 As System.Windows.Forms.Label
	Public WithEvents _tabLoads_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents tabLoads As System.Windows.Forms.TabControl
	Public dlgSave As System.Windows.Forms.SaveFileDialog
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents cmdClearNodeLoads As System.Windows.Forms.Button
	Public WithEvents cmdClearMemberLoads As System.Windows.Forms.Button
	Public WithEvents cmd_to_geometry As System.Windows.Forms.Button
	Public WithEvents cmd_analyse As System.Windows.Forms.Button
	Friend WithEvents grid_node_loads As System.Windows.Forms.DataGridView
	Friend WithEvents grid_memb_loads As System.Windows.Forms.DataGridView
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
#End Region

    'private store for each member of code to define self weight loads
    Private mColSelfWeightLoads As New Collection

    ''' <summary>
    ''' Defaults to False, so event handlers run normally until code sets it around its own writes.
    ''' </summary>
    Dim mSettingNodeLoads As Boolean 'to prevent recursive updates to sw fields from events
    ''' <summary>
    ''' Declared as Short, so any row index above 32767 would overflow.
    ''' </summary>
    Dim mGridMemberLoadRow As Short  'to enable saving when grid cell validates

    'Universal Frame Analyzer Data
    Dim NL, NR, NN, NM, Ns, ML As Short
    ''' <summary>
    ''' These two-dimensional arrays have no bounds, so they stay Nothing until sized with ReDim,
    ''' and indexing them earlier throws.
    ''' </summary>
    Dim ND(,) As Double
    Dim MB(,) As Double
    Dim Rs(,) As Double
    Dim NLD(,) As Double
    Dim MLD(,) As Double
    Dim SP(,) As Double
    ''' <summary>
    ''' The one-dimensional arrays follow the same rule and must be sized before use.
    ''' </summary>
    Dim FR() As Double
    Dim EST(,) As Double
    Dim EFR() As Double
    Dim TP() As Double

End Class
