' Declares the controls and private state of a Windows Forms form, inheriting Form, whose menus,
' option buttons, text boxes, picture boxes and grid are wired as WithEvents fields. Class-level
' Double fields, dynamic arrays and two Collection objects hold the section values, span, loads
' and result arrays the rest of the partial class works on. The constructor raises IsInitialising
' around InitializeComponent, and Dispose releases the designer's component container before the
' base form.
Imports BS_EN_1993_2005.modBeamAnalysis

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class attach with Handles clauses; plain
    ''' fields such as ToolTip1 and dlgPrint can only get handlers through AddHandler.
    ''' </summary>
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_exit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public dlgPrint As System.Windows.Forms.PrintDialog
    Public WithEvents chkSelfWeight As System.Windows.Forms.CheckBox
    Public WithEvents pic_cursor As System.Windows.Forms.PictureBox
    Public WithEvents cmd_clear_loads As System.Windows.Forms.Button
    Public WithEvents cmd_add_load As System.Windows.Forms.Button
    Public WithEvents pic_BMD As System.Windows.Forms.PictureBox
    Public WithEvents hsc_cursor As System.Windows.Forms.HScrollBar
    Public WithEvents pic_SFD As System.Windows.Forms.PictureBox
    Public WithEvents pic_comb As System.Windows.Forms.PictureBox
    Public WithEvents opt_ec_end_3 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_end_2 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_end_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_end_0 As System.Windows.Forms.RadioButton
    Public WithEvents frame_ec_end As System.Windows.Forms.GroupBox
    Public WithEvents opt_ec_start_3 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_start_2 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_start_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_start_0 As System.Windows.Forms.RadioButton
    Public WithEvents frame_ec_start As System.Windows.Forms.GroupBox
    Public WithEvents txt_span As System.Windows.Forms.TextBox
    Public WithEvents txt_load_w_0 As System.Windows.Forms.TextBox
    Public WithEvents txt_dist_l_1 As System.Windows.Forms.TextBox
    Public WithEvents txt_dist_l_0 As System.Windows.Forms.TextBox
    Public WithEvents txt_load_w_1 As System.Windows.Forms.TextBox
    Public WithEvents lbl_load_units_2 As System.Windows.Forms.Label
    Public WithEvents lbl_load_units_3 As System.Windows.Forms.Label
    Public WithEvents lbl_load_units_1 As System.Windows.Forms.Label
    Public WithEvents lbl_load_units_0 As System.Windows.Forms.Label
    Public WithEvents lbl_load_l_1 As System.Windows.Forms.Label
    Public WithEvents lbl_load_l_0 As System.Windows.Forms.Label
    Public WithEvents lbl_load_w_1 As System.Windows.Forms.Label
    Public WithEvents lbl_load_w_0 As System.Windows.Forms.Label
    Public WithEvents frame_load As System.Windows.Forms.GroupBox
    Public WithEvents lbl_section As System.Windows.Forms.Label
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents cmdDeleteLoadCase As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optBendingMinor As System.Windows.Forms.RadioButton
    Friend WithEvents optBendingMajor As System.Windows.Forms.RadioButton
    Friend WithEvents grdloading As System.Windows.Forms.DataGridView
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecentFilesM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblSpan As System.Windows.Forms.Label
    Friend WithEvents lblLine1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' True only while New runs InitializeComponent, so an event handler can test it to ignore
    ''' change events raised while controls get their first values.
    ''' </summary>
    Private IsInitialising As Boolean

    Private load_info As String

    'Section properties
    Dim mArea As Double
    ''' <summary>
    ''' Dim at class level declares a Private field, the same access as mArea above it; NLD, MLD,
    ''' ND, nodal_load, mGravity, period and mYoungsModulus follow the same rule.
    ''' </summary>
    Dim mIxx As Double
    Dim mIyy As Double
    Dim mIbend As Double


    'main beam properties
    Private mSpan As Double

    'general loads
    Private mLoad_w1 As Double
    Private mLoad_w2 As Double
    Private mDist_l1 As Double
    Private mDist_l2 As Double

    ''' <summary>
    ''' Short counters hold at most 32767, so a count past that overflows.
    ''' </summary>
    Private mNode_loads As Short
    Private mMember_loads As Short

    Private mLoadcount As Short
    Private mNode_loadcount As Short

    Private mHaveLoadError As Boolean
    Private mLoadsExist As Boolean

    ' beam design options
    Private mchrDelta As String = "Δ"

    Private ec_start As String
    Private ec_end As String
    Private ec As String

    ''' <summary>
    ''' Two-dimensional array left as Nothing until a ReDim sizes it, so its bounds can't be read
    ''' before then.
    ''' </summary>
    Private loadcomb(,) As Double
    Private array_count As Short

    'Loads
    Private mLoadType As String

    ''' <summary>
    ''' Single stores whole numbers exactly only up to 16,777,216, so a key built by counting stays
    ''' distinct only below that.
    ''' </summary>
    Private mLoadKey As Single
    ''' <summary>
    ''' Created with New so both collections exist as soon as the form does;
    ''' Microsoft.VisualBasic.Collection indexes items from 1, not 0.
    ''' </summary>
    Private mcLoads As New Collection
    Private mcLoadsAnalysis As New Collection

    'Analysis Results 
    Private mLoadSelfWeight As BeamLoad
    Private i_points As Short
    ''' <summary>
    ''' These result arrays start as Nothing and get their size from a ReDim, with i_points as a
    ''' Short that can count at most 32767.
    ''' </summary>
    Private SF_tot() As Double
    Private BM_tot() As Double
    Private delta_tot() As Double
    Private rotation_tot() As Double

    Private max_mom_loc As Short
    Private mMaxSF As Double
    Private mMaxBM As Double
    Private mMaxDefn As Double

    'Loading array
    Const pi As Single = 3.1415927#
    ''' <summary>
    ''' Each of these dynamic arrays is Nothing until sized, so code reading them must run after the
    ''' sizing step.
    ''' </summary>
    Dim NLD(,) As Double
    Dim MLD(,) As Double
    Dim ND(,) As Double
    Dim nodal_load() As Double


    'Add self weight properties
    Dim mGravity As Double
    Dim period As Double

    Dim mYoungsModulus As Double

    Private mUnits As String


    Private mcvL As Double
    Private mcvP As Double
    Private mcvM As Double
    Private mcvL2 As Double
    Private mcvL4 As Double
    ''' <summary>
    ''' Single keeps about seven significant digits, fewer than the Double fields around it.
    ''' </summary>
    Private mcvMass As Single
    Private mwSteel As Single

    Private mAddSelfWeight As Boolean = False
    ''' <summary>
    ''' Holds Nothing until a cSectionProperties instance is assigned, so member access before then
    ''' throws NullReferenceException.
    ''' </summary>
    Private mS As cSectionProperties

    Private mRegisteredUser As String

    Private mFooter1 As String
    Private mFooter2 As String
    Private mFooter3 As String

    Private mBMplot As Short
    Private mIsPrintPreview As Boolean
    Private mPrintFull As Boolean
    Private mgrdLoading_row As Integer
    Private mgrdLoading_col As Integer

    Private mCurrentInputDataFile As String
    ''' <summary>
    ''' Two-dimensional Double array, Nothing until sized.
    ''' </summary>
    Private mAnalysisArray(,) As Double

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' Set before InitializeComponent so any handler fired while designer code sets control
        ' properties sees the form as still initialising.
        IsInitialising = True
        InitializeComponent()
        ' Cleared only after every control is built; from here on, handlers treat changes as user
        ' input.
        IsInitialising = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call, not from the finalizer; components
        ' stays Nothing when the designer added no non-visual components, hence the check.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base Form can release its window handle and child controls.
        MyBase.Dispose(Disposing)
    End Sub

End Class
