'ALLOWED USERS TO EXECUTE A BATCH RUN FROM A TEXT INPUT FILE (.RIS)
'ASCERTAIN WHETHER A RING IS 2D OR 3D (ROARK'S THEORY)

#Region "TYPE DECLARATIONS"
#End Region

#Region "PRIVATE VARIABLES"
#End Region
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBatchMode
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's disposal still runs if disposing the
        ' component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), and
            ' only if one was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets the form's event handlers bind to these controls through Handles clauses;
    ''' each is Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintOutputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecentFiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdRunBatch As System.Windows.Forms.Button
    Friend WithEvents txtBatchFile As System.Windows.Forms.TextBox
    Friend WithEvents lblBatchFile As System.Windows.Forms.Label
    Friend WithEvents cmdFileBrowse As System.Windows.Forms.Button
    Friend WithEvents txtResult As System.Windows.Forms.RichTextBox
    Friend WithEvents mnuContext_Copy As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuContextCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContextPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdCopyResults As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdViewInputFile As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtExampleFile As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cmdViewOutputFile As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' This flag records whether the ring is being treated as a 2D or a 3D case for the run in
    ''' progress.
    ''' </summary>
    Dim mIs2Danalysis As Boolean
    ''' <summary>
    ''' The input and output paths start as empty strings rather than Nothing, so string tests on
    ''' them work before any file has been chosen.
    ''' </summary>
    Dim mInputFile As String = ""
    Dim mOutputFile As String = ""
    Dim mFreeFileOutput As Short
    Dim mRingTitle As String
    Dim mFallow As Double
    Dim mRingOD As Double
    Dim mW_out As Double
    Dim mT_out As Double
    Dim mH_web As Double
    Dim mT_web As Double
    Dim mW_in As Double
    Dim mT_in As Double
    Dim mRing As cRingStiffener
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection is 1-based and stores untyped Object items, so readers must
    ''' cast what they take out.
    ''' </summary>
    Dim mcRestraints As Microsoft.VisualBasic.Collection
    Dim mcLoadCombinations As Microsoft.VisualBasic.Collection

    Dim mNumPoints As Short
    ''' <summary>
    ''' These two-dimensional arrays stay Nothing until they are sized with ReDim, so they must not
    ''' be indexed before then.
    ''' </summary>
    Dim mNodes(,) As Double
    Dim mUDL_nodes(,) As Double
    Dim mCalcDetails As String
    Dim mAnalysisDetails As String

    ''' <summary>
    ''' Symbol characters are kept as strings so they can be joined into report text.
    ''' </summary>
    Dim mchrPhi As String = "Ø"
    Dim mchrTheta As String = "Ɵ"
    Dim mchrDelta As String = "Δ"
    Dim m2D_debug As String
    ''' <summary>
    ''' Each maximum utilisation value is paired with a title string, one pair for general checks
    ''' and one for shear.
    ''' </summary>
    Dim mMaxUFvalue As Double, mMaxUFtitle As String,
        mMaxUFvalueShear As Double, mMaxUFtitleShear As String

    Dim mTempInputFile As String

    Dim mFreeFileTempInput As Short

    ''' <summary>
    ''' Field initializers above run before this body, so the empty path strings and symbols are
    ''' already set when InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
