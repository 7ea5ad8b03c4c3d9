' Holds the controls and shared state of a beam analysis window. The controls cover full and
' summary report printing and preview, a loading grid, a choice of major or minor bending, open
' and save dialogs, and a recent-files menu. The state fields hold section properties, span, load
' counts and collections, result arrays and unit factors. No logic runs here. Each field starts at
' its type's default (zero, False or Nothing) until the class's code assigns it. Option Strict Off
' allows late-bound calls through the Object-typed references below.
Option Strict Off
Option Explicit On
Imports System
Imports System.IO
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Math
Imports Microsoft.VisualBasic

Namespace AISC_360_22
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dlgPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents mnuFullReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFullPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFullPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSummaryReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSummaryPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSummaryPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents cmdDeleteLoadCase As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The two bending radio buttons share GroupBox1, so Windows Forms lets only one of them be
    ''' checked at a time.
    ''' </summary>
    Friend WithEvents optBendingMinor As System.Windows.Forms.RadioButton
    Friend WithEvents optBendingMajor As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Declared WithEvents so the class can handle grid events with Handles clauses on this field.
    ''' </summary>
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

    Private IsInitialising As Boolean 'is the form currently being created?
    Private WithEvents m_MruList As cMruList
    Private load_info As String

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
    ''' These counters are Short, so each is limited to 32767.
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
    ''' The two-dimensional arrays here and in NLD, MLD and ND stay Nothing until they are sized
    ''' with ReDim.
    ''' </summary>
    Private loadcomb(,) As Double
    Private array_count As Short
    Private mLoadType As String
    Private mLoadKey As Single
    Private mcLoads As Collection 'stores all instances of the BeamLoad class that belong to this member
    Private mcLoadsAnalysis As Collection
    Private mLoadSelfWeight As BeamLoad
    Private i_points As Short
    ''' <summary>
    ''' All four result arrays are Nothing until sized, so reading them earlier throws a
    ''' NullReferenceException.
    ''' </summary>
    Private SF_tot() As Double, BM_tot() As Double, delta_tot() As Double, rotation_tot() As Double
    Private max_mom_loc As Short
    Private mMaxSF As Double
    Private mMaxBM As Double
    Private mMaxDefn As Double
    ''' <summary>
    ''' A Single keeps about seven significant digits, so this constant is less precise than
    ''' Math.PI. Within the class the member name pi takes precedence over the imported Math.PI.
    ''' </summary>
    Private Const pi As Single = 3.1415927#
    Private NLD(,) As Double
    Private MLD(,) As Double
    Private ND(,) As Double
    Private nodal_load() As Double
    Private mGravity As Double
    Private period As Double
    Private mYoungsModulus As Double
    Private mUnits As String
    Private mcvL As Double
    Private mcvL2 As Double
    Private mcvL4 As Double
    Private mcvMass As Double
    Private mwSteel As Double

    Private mAddSelfWeight As Boolean
    Private mS As cSectionProperties
    'user details
    Private mRegisteredUser As String
    'Printing details
    Private mFooter1 As String 'Output File Name
    Private mFooter2 As String 'Sht No (Numbered Later) of
    Private mFooter3 As String '% Date Time printed
    Private mBMplot As Short
    Private mIsPrintPreview As Boolean
    Private mPrintFull As Boolean 'user choice for full report or summary report
    ''' <summary>
    ''' The row and column are kept as Integer to match the DataGridView's own cell indices.
    ''' </summary>
    Private mgrdLoading_row As Integer
    Private mgrdLoading_col As Integer

    Private mCurrentInputDataFile As String
    ''' <summary>
    ''' Both caller references are typed Object, so member calls on them resolve at run time and
    ''' fail only when executed.
    ''' </summary>
    Private mCallingObject As Object
    Private mCallingForm As Object
End Class
End Namespace
