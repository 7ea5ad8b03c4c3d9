' Declares the controls and private state of a Windows Forms form through a designer-generated
' partial class, so the code that uses them lives in other parts of the same class. The controls
' include file and help menu items, a save dialog, US and SI unit radio buttons in a group box, a
' plot context menu, and two sets of six labels. The private fields hold beam data, node arrays,
' plot arrays and their maxima, application details, a recent-files list and a licence client.
Imports UserData_NET
Imports SecureOnCloudClient


Namespace AISC_360_22
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in any part of this partial class attach to these controls' events
    ''' with Handles clauses.
    ''' </summary>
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
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblDefln5 As Label
    Friend WithEvents lblDefln4 As Label
    Friend WithEvents lblDefln3 As Label
    Friend WithEvents lblDefln2 As Label
    Friend WithEvents lblDefln1 As Label
    Friend WithEvents lblDefln0 As Label
    Friend WithEvents Label2 As Label

    Private IsInitialising As Boolean
    Private mLoadType As String
    ''' <summary>
    ''' Short is a 16-bit integer, so the key ranges from -32768 to 32767.
    ''' </summary>
    Private mLoadKey As Short

    Private mTotalLength As Double
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection indexes items from 1, not 0.
    ''' </summary>
    Private mcBeams As Collection
    Private mUnits As String

    ''' <summary>
    ''' Long is 64-bit in Visual Basic .NET, so the node count cannot overflow an Integer limit.
    ''' </summary>
    Private mNumbNodesTotal As Long         'total number of nodes

    Private mEC_start As String
    Private mEC_end As String

    ''' <summary>
    ''' These arrays are declared without bounds, so each stays Nothing until it is sized with
    ''' ReDim; code that indexes them before that throws.
    ''' </summary>
    Private mDy() As Double
    Private mBM_plot() As Double
    Private mSF_plot() As Double

    Private mNodesX() As Double

    ''' <summary>
    ''' Declared unsized as well, so each must be allocated before use.
    ''' </summary>
    Private mSupportsNode() As Double
    Private mSupportMoments() As Double
    Private mSupportText As String

    Private mDy_max As Double
    Private mSF_max As Double           'maximum SF value for whole beam
    Private mBM_pos_max As Double
    Private mBM_neg_max As Double
    Private mBM_support_max As Double
    Private mBM_span_max As Double

    Private mSectionDataFile As String

    Private mBeamSection As cSectionProperties

    'get Application details
    Private mPageCount As Short         'for page format

    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mAppHelpFileName As String
    Private mAppHomeDirectory As String

    Private mRegisteredUser As String

    ''' <summary>
    ''' WithEvents lets this form handle the list's events through Handles clauses.
    ''' </summary>
    Friend WithEvents m_MruList As cMruList            'used for recent file lists

    Private mCallingForm As Object      'calling program info
    Private mCallingObject As Object      'calling program info

    'Licence Data
    Private mClient As SOCClient        'client for secure on cloud
    Private mLicenceDataFileName As String

End Class
End Namespace
