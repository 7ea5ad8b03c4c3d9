' Declares, for one part of the partial form class frmSpanAnalysis, its WithEvents controls (menu
' items, labels, unit radio buttons, a save dialog and a context menu) and the private fields that
' hold its state: Double arrays and maxima, unit strings, the mEC_start and mEC_end strings, a
' beam collection, a section object, a recent-files list and a SOCClient. The Imports line lets
' SOCClient be named without its namespace.
#Region "Imports"
Imports SecureOnCloudClient
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any code in the assembly reach these controls and lets methods of the
    ''' class attach to their events through Handles clauses.
    ''' </summary>
    Friend WithEvents lblDeflectionDefn As System.Windows.Forms.Label
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecentFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuViewSections As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents optUnitsUS As System.Windows.Forms.RadioButton
    Friend WithEvents optUnitsSI As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents fraUnits As System.Windows.Forms.GroupBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyPlotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDelta0 As System.Windows.Forms.Label
    Friend WithEvents lblDelta1 As System.Windows.Forms.Label
    Friend WithEvents lblDelta2 As System.Windows.Forms.Label
    Friend WithEvents lblDelta3 As System.Windows.Forms.Label
    Friend WithEvents lblDelta4 As System.Windows.Forms.Label
    Friend WithEvents lblDelta5 As System.Windows.Forms.Label
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDefln5 As System.Windows.Forms.Label
    Friend WithEvents lblDefln4 As System.Windows.Forms.Label
    Friend WithEvents lblDefln3 As System.Windows.Forms.Label
    Friend WithEvents lblDefln2 As System.Windows.Forms.Label
    Friend WithEvents lblDefln1 As System.Windows.Forms.Label
    Friend WithEvents lblDefln0 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

#Region " Variables"
    'Define class variables
    Private IsInitialising As Boolean

    Private mLoadType As String
    ''' <summary>
    ''' Short holds only values from -32768 to 32767.
    ''' </summary>
    Private mLoadKey As Short

    Private mTotalLength As Double

    ''' <summary>
    ''' A VB Collection indexes its items from 1, not 0, and stays Nothing until a New instance is
    ''' assigned.
    ''' </summary>
    Private mcBeams As Collection

    Private mUnits As String

    ''' <summary>
    ''' In VB.NET, Long is a 64-bit integer.
    ''' </summary>
    Private mNumbNodesTotal As Long
    Private mEC_start As String
    Private mEC_end As String

    ''' <summary>
    ''' Declared without bounds, this array is Nothing until ReDim sizes it, so reading an element
    ''' first raises an exception.
    ''' </summary>
    Private mDy() As Double

    ''' <summary>
    ''' Like mDy, these arrays have no bounds yet and need ReDim before use.
    ''' </summary>
    Private mBM_plot() As Double
    Private mSF_plot() As Double
    Private mNodesX() As Double

    Private mSupportsNode() As Double
    Private mSupportMoments() As Double
    Private mSupportText As String
    Private mDy_max As Double
    Private mSF_max As Double
    Private mBM_pos_max As Double
    Private mBM_neg_max As Double
    Private mBM_support_max As Double
    Private mBM_span_max As Double
    Private mSectionDataFile As String

    Private mBeamSection As cSectionProperties

    Private mPageCount As Short

#End Region
#Region " Properties"
    'Misc variables
    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mAppHelpFileName As String
    Private mAppHomeDirectory As String

    'Registration details
    Private mRegisteredUser As String
    ''' <summary>
    ''' WithEvents lets methods of the class handle events raised by the recent-files list through
    ''' Handles clauses, and assigning a new list moves those handlers to it.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    ''' <summary>
    ''' Typed As Object, these fields accept any form or object, and member calls through them are
    ''' bound at run time.
    ''' </summary>
    Private mCallingForm As Object
    Private mCallingObject As Object

    'Secure On Cloud
    Private mClient As SOCClient
    Private mLicenceDataFileName As String

#End Region
End Class
