' Declares a Windows Forms window with a menu bar, a context menu, three data grids, file, print
' and print-preview dialogs, an increments panel with text boxes and buttons, and five timers. It
' also holds per-form state: mouse offsets, current grid rows, the start and end IDs of the
' current member, drawing flags, scale and zoom values, number increments and a file-line array.
' The constructor builds the controls before anything can use them, and Dispose releases the
' component container before the base form.
Imports System.Math
Imports GeoGateway.DataTypes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Friend Partial Class frm2DStructure
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' MyBase.New runs first, then InitializeComponent assigns the control fields; until it
    ''' returns, every control field below is still Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, so the managed container is released
        ' on that path alone; components stays Nothing when no container was created.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not Disposing is True, so the base form always releases its own
        ' resources.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these items; assigning a new object to the field
    ''' moves those handlers to the new object.
    ''' </summary>
    Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilePrintFrame As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBar As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSetIncrements As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewNodes As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewMembers As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewSupports As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_calc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScreenGeom As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScreenM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpBar As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents cmdIncrementsCancel As System.Windows.Forms.Button
    Public WithEvents cmdIncrementsApply As System.Windows.Forms.Button
    Public WithEvents txtincrements_1 As System.Windows.Forms.TextBox
    Public WithEvents txtincrements_0 As System.Windows.Forms.TextBox
    Public WithEvents lblIncrements_1 As System.Windows.Forms.Label
    Public WithEvents lblIncrements_0 As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch the controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer0 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecentFiles As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each grid pairs with one of the row pointers mgrdNodes_row, mgrdMembers_row and
    ''' mgrdSupports_row declared below.
    ''' </summary>
    Friend WithEvents grid_Nodes As System.Windows.Forms.DataGridView
    Friend WithEvents grid_Members As System.Windows.Forms.DataGridView
    Friend WithEvents grid_Supports As System.Windows.Forms.DataGridView
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCopyPlot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlIncrements As System.Windows.Forms.Panel
    Friend WithEvents mnuHelpModelling As System.Windows.Forms.ToolStripMenuItem
#End Region

    'Mouse Position offsets (screen co-ordinates)
    Private mOffsetX As Long
    ''' <summary>
    ''' Long is 64-bit here, so these offsets hold any Integer screen coordinate without overflow.
    ''' </summary>
    Private mOffsetY As Long
    Private mOffsetXoriginal As Long
    Private mOffsetYoriginal As Long

    'Current Row pointer for grids
    Private mgrdNodes_row As Short
    ''' <summary>
    ''' Short caps the stored row at 32767; assigning 40000 throws OverflowException.
    ''' </summary>
    Private mgrdMembers_row As Short
    Private mgrdSupports_row As Short

    'Nodes joined by current member
    Private mMembNodeID_S As Long
    ''' <summary>
    ''' Together with mMembNodeID_S, this names the two end nodes of the member being handled.
    ''' </summary>
    Private mMembNodeID_E As Long

    Private mRegisteredUser As String            'Remembers user ID for current session
    'Recent Files MRU List Object

    Private mIsPrintPreview As Boolean

    ''' <summary>
    ''' All Boolean fields start False, so nothing is drawn or labelled until code sets these flags.
    ''' </summary>
    Private DrawMembers As Boolean
    Private DrawNodes As Boolean
    Private DrawSupports As Boolean
    ''' <summary>
    ''' Both scales start at 0.0; dividing a Double by 0.0 yields Infinity or NaN rather than
    ''' raising an error.
    ''' </summary>
    Private mScale As Double          'Remember current scale for vector drawing
    Private mScaleoriginal As Double  'Remember original scale for vector drawing

    Private PlotNodeNumbers As Boolean
    Private PlotMemberNumbers As Boolean
    Private PlotSupportValues As Boolean

    ''' <summary>
    ''' Starts at 0.0 until assigned.
    ''' </summary>
    Private mSnapTo As Double

    Private mZoomIndex As Short
    Private flgFileRead As Boolean
    Private mHaveReturned As Boolean    'Tracks down event from Timer1_Tick?
    Private mNodeMoved As Boolean       'Used to track whether a node has been moved
    ''' <summary>
    ''' Short, so counts above 32767 throw OverflowException.
    ''' </summary>
    Private mNode1 As Short             'Temp variable to count number of nodes pointed to for member addition

    ''' <summary>
    ''' Kept at form level so the same increment is applied when a new node is selected.
    ''' </summary>
    Private mNodeNumberIncrement As Short      'Stores node number increment so that when a new node is selected, the same increment is applied
    Private mMemberNumberIncrement As Short
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until assigned; reading Length before then throws
    ''' NullReferenceException.
    ''' </summary>
    Private mDataFileArray() As String

    Private b_SupportTypeSelected As Boolean
    ''' <summary>
    ''' Starts at 0, and support_txt starts as Nothing, until a support type is chosen.
    ''' </summary>
    Private support_type As Short
    Private support_txt As String
End Class
