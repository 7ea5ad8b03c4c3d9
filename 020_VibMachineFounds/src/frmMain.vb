' Declares the shared state of the main form: file, print and preview dialogs, three data grids,
' report menu items with a grid copy/paste context menu, and the collections, per-axis values and
' result objects that the form's code works on. Every field except the constants starts at its
' language default (Nothing, 0 or False), so code reading them must expect those values until
' something assigns them.
Imports System.Math
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports SecureOnCloudClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Public, unlike the Friend controls below, so these two dialogs can be reached from outside
    ''' the assembly too.
    ''' </summary>
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' WithEvents lets methods of this class handle the grids' events through Handles clauses.
    ''' </summary>
    Friend WithEvents gridMass As System.Windows.Forms.DataGridView
    Friend WithEvents gridDataPoints As System.Windows.Forms.DataGridView
    Friend WithEvents gridPiles As System.Windows.Forms.DataGridView
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents mnuSlabWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPileAnalysisWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMassPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMassPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPileGroupPropertiesPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPileGroupPropertiesPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecentFiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents dgvContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents dgvContextCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvContextPaste As System.Windows.Forms.ToolStripMenuItem

    ' Used to execute the main grid functions of add data and update data, remove data, get properties
    '   of the object
    Private mUsingGrid As String
    ''' <summary>
    ''' Fixed keys for the three grid kinds, one for each of the base, pile and data-point grids
    ''' declared above.
    ''' </summary>
    Private Const conBASE As String = "BASE"
    Private Const conPILE As String = "PILE"
    Private Const conDATAPOINTS As String = "DATAPOINTS"

    ''' <summary>
    ''' These are Visual Basic Collections: items are indexed from 1 and stored as Object, so each
    ''' item must be cast back to its class when read.
    ''' </summary>
    Private mcolMassObjects As Collection
    Private mcolDynamicObjects As Collection

    Private mcolPileObjects As Collection
    ''' <summary>
    ''' Starts False, like the flag below, until code sets it.
    ''' </summary>
    Private mHaveColPileObjects As Boolean
    Private mcolDataPoints As Collection

    'replaces dimensioned slab values with slab coordinates array
    Private mcolSlabCoordinates As Collection
    Private mUseSlabCoordinates As Boolean

    Private mPlot As String
    Private mPlotAPI As Boolean
    ''' <summary>
    ''' Three P values and three M values, one for each axis x, y and z.
    ''' </summary>
    Private mPy As Double
    Private mPx As Double
    Private mPz As Double
    Private mMyy As Double
    Private mMxx As Double
    Private mMzz As Double

    'these object holds the results of the pile analysis
    Private mTotalPileGroup As cPileObject
    Private mTotalMassInertia As cMassObjectSum

    Private mResultsObject As cResults

    Private mGravity As Single
    ''' <summary>
    ''' A rounded 2π: the true value is 6.283185…, so anything scaled by this constant carries a
    ''' relative error of about 2.3e-6.
    ''' </summary>
    Private Const mTwoPi As Double = 6.2832

    Private mcolNodes As Collection
    Private mcolMembers As Collection
    Private mcolInertias As Collection
    Private mcolShapes As Collection
    Private mcPlottingFaces As Collection

    Private mCalcDetails As String

    ''' <summary>
    ''' Typed as Object, so calls on these are late-bound and resolved only at run time.
    ''' </summary>
    Private mobjWord As Object
    Private mobjDoc As Object

    ''' <summary>
    ''' Matches the Win32 SW_SHOW show-window command value.
    ''' </summary>
    Private Const SW_SHOW As Short = 5

    Friend WithEvents m_MruList As cMruList

    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mHelpFile As String
    Private mRegisteredUser As String
    Private mHomeDirectory As String
    Private mSaveDir As String
    Private mIsPrintPreview As Boolean
    ''' <summary>
    ''' Short limits page numbers and counts to 32767.
    ''' </summary>
    Private mPageNumber As Short
    Private mPageCount As Short
    Private mPrintReportIndex As Short
    ''The Report that is printed out to the Printer (Report Enumeration)
    Private Const CONprintMass As Short = 0
    Private Const CONprintPileGroup As Short = 1
    Private Const CONprintCP2012 As Short = 2
    Private Const CONprintPileAnalysis As Short = 3

    'Security Objects
    Private mLicenceDataFileName As String

End Class
