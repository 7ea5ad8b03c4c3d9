' Declares the controls and private state of a Windows Forms window for beam analysis. The state
' covers section properties, span and load inputs, load collections, result arrays for shear,
' moment, deflection and rotation with their maxima, unit conversion factors and print settings.
' Controls marked WithEvents can have handlers attached through Handles clauses. The array fields
' are declared without bounds, so each stays Nothing until a ReDim sizes it.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dlgPrint As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' WithEvents lets methods attach to the Click events of these menu items through Handles
    ''' clauses. The full and summary reports each have a print item and a preview item.
    ''' </summary>
    Friend WithEvents mnuFullReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFullPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFullPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSummaryReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSummaryPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSummaryPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents cmdDeleteLoadCase As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optBendingMinor As System.Windows.Forms.RadioButton
    Friend WithEvents optBendingMajor As System.Windows.Forms.RadioButton
    Friend WithEvents grdloading As System.Windows.Forms.DataGridView
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdRefreshSection As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecentFilesM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' At class level, Dim gives private access, and the flag starts as False until it is set.
    ''' </summary>
    Dim IsInitialising As Boolean

    Private load_info As String

#Region " Variables "
    'Input values from screen...
    Private mArea As Double
    Private mIxx As Double
    Private mIyy As Double
    Private mIbend As Double
    Private mSpan As Double
    Private mLoad_w1 As Double
    Private mLoad_w2 As Double
    Private mDist_l1 As Double
    Private mDist_l2 As Double
    ''' <summary>
    ''' These Short counters hold values from -32768 to 32767. Under default checked integer
    ''' arithmetic, going past that range raises an OverflowException.
    ''' </summary>
    Private mNode_loads As Short
    Private mMember_loads As Short
    Private mLoadcount As Short
    Private mNode_loadcount As Short
    Private mHaveLoadError As Boolean
    Private mLoadsExist As Boolean
    Private mchrDelta As String
    Private ec_start As String
    Private ec_end As String
    Private ec As String
    ''' <summary>
    ''' Declared two-dimensional with no bounds, so it is Nothing until a ReDim sizes both
    ''' dimensions, and indexing it before then throws.
    ''' </summary>
    Private loadcomb(,) As Double
    Private array_count As Short
    Private mLoadType As String
    Private mLoadKey As Single
    ''' <summary>
    ''' A VB Collection is indexed from 1 and can key items by string. Both fields are Nothing until
    ''' they are assigned with New.
    ''' </summary>
    Private mcLoads As Collection
    Private mcLoadsAnalysis As Collection
    Private mLoadSelfWeight As BeamLoad

    'Arrays to contain distributions of loads etc...
    Private i_points As Short
    ''' <summary>
    ''' These result arrays are unsized, so a ReDim must give each one its length before any element
    ''' is read or written.
    ''' </summary>
    Private SF_tot() As Double
    Private BM_tot() As Double
    Private delta_tot() As Double
    Private rotation_tot() As Double
    'max results...
    Private max_mom_loc As Short
    Private mMaxSF As Double
    Private mMaxBM As Double
    Private mMaxDefn As Double

    Const pi As Single = 3.14159265

    ''' <summary>
    ''' Like loadcomb, these two-dimensional arrays stay Nothing until they are sized with ReDim.
    ''' </summary>
    Private NLD(,) As Double
    Private MLD(,) As Double
    Private ND(,) As Double
    Private nodal_load() As Double

    Private mGravity As Double
    Private period As Double
    Private mYoungsModulus As Double
    Private mUnits As String

    '   Members  - dimension as necessary
    Private mcvL As Double  'Length multiplication
    Private mcvL2 As Double  'Length multiplication
    Private mcvL4 As Double  'Length multiplication
    Private mcvMass As Double 'Mass multiplication
    Private mwSteel As Double
    Private mAddSelfWeight As Boolean
    Private mS As cSectionProperties
    Private mRegisteredUser As String
    Private mFooter1 As String
    Private mFooter2 As String
    Private mFooter3 As String

    Private mBMplot As Short    'Flag for bending moment sign convention

    ''' <summary>
    ''' Both print flags start as False until they are set.
    ''' </summary>
    Private mIsPrintPreview As Boolean
    Private mPrintFull As Boolean
#End Region

#Region " Private variables "

    Private mgrdLoading_row As Integer
    Private mgrdLoading_col As Integer

#End Region

#Region " Message Format Functions"

    ''' <summary>
    ''' Starts as Nothing until a path is assigned.
    ''' </summary>
    Private mCurrentInputDataFile As String

#End Region

#Region "Calling object handling"

    'Where the input file does not exist, the input file path
    'will refer to the calling object or frame object

    Private mCallingObject As Object

    ''' <summary>
    ''' Declared As Object, so member calls on both fields are late bound. A missing member surfaces
    ''' only as a run-time exception when it is called.
    ''' </summary>
    Private mCallingForm As Object

#End Region

End Class
