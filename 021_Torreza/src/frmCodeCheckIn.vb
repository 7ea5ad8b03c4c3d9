' Declares the controls and private state of a form: menu items, text boxes, radio buttons grouped
' in boxes, a list box, a data grid, and save, print and print-preview dialogs. The constructor
' builds the controls with IsInitializing raised, and Dispose releases the component container
' before the base form. The remaining fields hold numeric arrays, unit and title strings, text
' buffers, a file array and page counters. They start as Nothing or zero until other members fill
' them. Option Strict Off permits late binding and implicit narrowing conversions anywhere in this
' class.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmCodeCheckIn
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' The flag is raised before InitializeComponent so that any handler fired while controls
        ' receive their initial values can tell setup apart from user input.
        IsInitializing = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitializing = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Owned components are released only on an explicit dispose, not when this runs from
        ' finalization.
        If Disposing Then
            ' components stays Nothing when no container-tracked component was created, so the
            ' check avoids a null reference.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed last, after its tracked components, whichever value Disposing
        ' has.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' This field has no WithEvents, so this class cannot handle the tool tip's events through
    ''' Handles clauses; dlgSave is declared the same way.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBar As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewStructure As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSummaryPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSummaryPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSummary As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFullPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFullPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFull As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuResultsFilesM As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The four _mnuScreen items are separate fields despite their numbered names, so code must
    ''' reference each one directly rather than by index.
    ''' </summary>
    Public WithEvents _mnuScreen_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuScreen_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuScreen_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuScreen_3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScreenM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHTMLhelp_1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHTMLhelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents txtDefCm_4 As System.Windows.Forms.TextBox
    Public WithEvents txtDefCm_3 As System.Windows.Forms.TextBox
    Public WithEvents txtDefFy As System.Windows.Forms.TextBox
    Public WithEvents optLunits_0 As System.Windows.Forms.RadioButton
    Public WithEvents optLunits_1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents optFUnits_0 As System.Windows.Forms.RadioButton
    Public WithEvents optFUnits_1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents framUnits As System.Windows.Forms.GroupBox
    Public WithEvents cmd_View_plot As System.Windows.Forms.Button
    Public WithEvents txtDefCm_2 As System.Windows.Forms.TextBox
    Public WithEvents txtDefCm_1 As System.Windows.Forms.TextBox
    Public WithEvents txtDefCm_0 As System.Windows.Forms.TextBox
    Public WithEvents lstCodeToUse As System.Windows.Forms.ListBox
    Public WithEvents txt_asf As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Public WithEvents grdParameters As System.Windows.Forms.DataGridView
    Public WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
#End Region

	Private Lunits As String
	Private Funits As String
	''' <summary>
	''' Both arrays are declared without bounds, so they are Nothing until sized, and indexing them
	''' before that throws.
	''' </summary>
	Private mEparamP(,) As Double
	Private mEparamChanged(,) As Short
	''' <summary>
	''' This field is typed as Object, so member calls on it are resolved at run time, which Option
	''' Strict Off allows.
	''' </summary>
	Private mCC As Object
	Private mAllowSF As Double
	Private mDefaultFy As Double
	Private mCodeToUse As String
	
	''' <summary>
	''' These are fixed heading strings, and the leading spaces are part of each value.
	''' </summary>
	Const mApiLRFDtitle As String = " API RP 2A-LRFD : 1st Ed, 1993/2003"
    Const mAiscLRFDtitle As String = "  AISC 360-10 (LRFD)"
	
	''' <summary>
	''' Dim at class level makes these fields Private, like the ones declared above.
	''' </summary>
	Dim mCodeCheckFull As String
	Dim mCodeCheckSumm1 As String
	Dim mCodeCheckSumm2 As String
	Dim m2DCodeCheckVersion As String
    Private mCodeIR() As Double
    Private mPreviousForm As Form
    Private mFileArray() As String
    Private mFileToRead As String
    Private mFileString As String
    ''' <summary>
    ''' The Short type limits both counters to 32767, and each starts at zero.
    ''' </summary>
    Private mPageNumber As Short
    Private mPageCount As Short
    Private IsInitializing As Boolean

End Class
