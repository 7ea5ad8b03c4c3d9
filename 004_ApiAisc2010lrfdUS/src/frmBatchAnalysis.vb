' Declares the controls and form-level state of a Windows Forms window. The controls are menu
' items, tab pages, list boxes, data grids and buttons. The private fields hold section data,
' numeric parameters, two collections, print counters, scale factors and Single-precision factors.
' The constructor calls InitializeComponent after the base Form constructor. Dispose releases the
' components container only on the explicit-dispose path and then always hands off to the base
' form.
Imports SectionPropertiesContainer
Imports MaterialPropertiesContainer
Imports ApiAisc2010lrfdUS.modFileIO
Imports System.Data.SqlTypes
Imports UnifiedSectionDatabase
Imports BasicConnection
Imports UserData
Imports System.Math
Imports System.ComponentModel
Imports System.Collections.Generic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form constructor must finish before InitializeComponent runs, so control setup
        ' acts on a fully built form.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False on the finalizer path, where other managed objects may already be
        ' finalized, so the container is touched only on an explicit Dispose call.
        If Disposing Then
            ' The guard skips disposal when no container was ever assigned, which avoids a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the form's own window resources are released even when Disposing
        ' is False.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

   ''' <summary>
   ''' With WithEvents, assigning a new object to one of these fields detaches any Handles-bound
   ''' handlers from the old object and attaches them to the new one, and a field holding Nothing
   ''' raises nothing.
   ''' </summary>
   Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
   Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
   Public WithEvents mnu1 As System.Windows.Forms.ToolStripSeparator
   Public WithEvents mnuBarMRU As System.Windows.Forms.ToolStripSeparator
   Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
   Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
   Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
   Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
   Public WithEvents picPoint As System.Windows.Forms.PictureBox
   Public WithEvents picUDL As System.Windows.Forms.PictureBox
   Public WithEvents picTrap As System.Windows.Forms.PictureBox
   Public WithEvents picMoment As System.Windows.Forms.PictureBox
   Public WithEvents _tabLoading_TabPage0 As System.Windows.Forms.TabPage
   Public WithEvents _tabLoading_TabPage1 As System.Windows.Forms.TabPage
   Public WithEvents tabLoading As System.Windows.Forms.TabControl
   Public WithEvents lstWarningsDataCheck As System.Windows.Forms.ListBox
   Public WithEvents lblInstructions1 As System.Windows.Forms.Label
   Public WithEvents _TabHelp_TabPage0 As System.Windows.Forms.TabPage
   Public WithEvents Picture1 As System.Windows.Forms.PictureBox
   Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
   Public WithEvents Image1 As System.Windows.Forms.PictureBox
   Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
   Public WithEvents SSTab1 As System.Windows.Forms.TabControl
   Public WithEvents _TabHelp_TabPage1 As System.Windows.Forms.TabPage
   Public WithEvents lblInstructionsOut As System.Windows.Forms.Label
   Public WithEvents _TabHelp_TabPage2 As System.Windows.Forms.TabPage
   Public WithEvents Label2 As System.Windows.Forms.Label
   Public WithEvents lstBasicLoads As System.Windows.Forms.ListBox
   Public WithEvents _TabHelp_TabPage3 As System.Windows.Forms.TabPage
   Public WithEvents TabHelp As System.Windows.Forms.TabControl
   Public WithEvents lstWarnings As System.Windows.Forms.ListBox
   ''' <summary>
   ''' These two dialogs lack WithEvents, so no Handles clause can bind to their events, and any
   ''' handler would need AddHandler.
   ''' </summary>
   Public dlgFileOpen As System.Windows.Forms.OpenFileDialog
   Public dlgFileSave As System.Windows.Forms.SaveFileDialog
   ''' <summary>
   ''' From here on the controls are Friend rather than Public, so they are reachable only within
   ''' this assembly.
   ''' </summary>
   Friend WithEvents grdResults As System.Windows.Forms.DataGridView
   Friend WithEvents cmdDeleteCombLine As System.Windows.Forms.Button
   Friend WithEvents cmdNewCombLine As System.Windows.Forms.Button
   Friend WithEvents cmdDeleteAllCombs As System.Windows.Forms.Button
   Friend WithEvents cmdSaveBasicLoads As System.Windows.Forms.Button
   Friend WithEvents cmdDeleteBasicLoad As System.Windows.Forms.Button
   Friend WithEvents cmdNewLoad As System.Windows.Forms.Button
   Friend WithEvents cmdDeleteAllLoads As System.Windows.Forms.Button
   Friend WithEvents lblBasicLoadsApplied As System.Windows.Forms.Label
   Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
   Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
   Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
   Friend WithEvents mnuRecentFilesM As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents grdLoads As System.Windows.Forms.DataGridView
   Friend WithEvents grdLoadCombs As System.Windows.Forms.DataGridView
   Friend WithEvents lblCb As System.Windows.Forms.Label
   Friend WithEvents lblLb As System.Windows.Forms.Label
   Friend WithEvents lblKxLx As System.Windows.Forms.Label
   Friend WithEvents lblKyLy As System.Windows.Forms.Label
   Friend WithEvents lblFy As System.Windows.Forms.Label
   Friend WithEvents lblcode As System.Windows.Forms.Label
   Friend WithEvents lblCmx As System.Windows.Forms.Label
   Friend WithEvents lblCmy As System.Windows.Forms.Label

#Region "Declarations used privately and visible only on current sheet"
   Private mS As cSectionProperties
   Private mEyoung As Double
   Private mFy As Double
   Private mLcolx As Double
   Private mLb As Double
   Private mLcoly As Double
   Private mCmx As Double
   Private mCb As Double
   Private mCmy As Double
   Private mDesignMethod As String
   Private mEC_start As String
   Private mEC_end As String
   Private mSpan As Double
   ''' <summary>
   ''' A Microsoft.VisualBasic.Collection indexes from 1, so a loop over these runs from 1 to Count,
   ''' and index 0 throws.
   ''' </summary>
   Private mcolBasicLoads As Collection
   Private mcolLoadCombinations As Collection
   ''' <summary>
   ''' A Short tops out at 32767, and a count beyond that overflows.
   ''' </summary>
   Private m_i_points As Short
#End Region
#Region "Form Level properties"
   Private mCurrentInputDataFile As String
#End Region
   Private mIsPrintPreview As Boolean
   ''' <summary>
   ''' Short page counters are limited to 32767 pages.
   ''' </summary>
   Private mPageNumber As Short
   Private mPageCount As Short
   ''' <summary>
   ''' This constant differs from Math.PI by about 2.65e-6, a relative difference near 8.4e-7, so
   ''' results using it differ slightly from ones using System.Math.
   ''' </summary>
   Private Const mPi As Double = 3.14159
   Private mCodeUsed As String
   ''' <summary>
   ''' The explicit False initializer equals the Boolean default and runs before the constructor
   ''' body.
   ''' </summary>
   Private mDesignToAISConly As Boolean = False
   Private mLoadUnits As String
   Private mcvL As Double
   Private mcvA As Double
   Private mcvP As Double
   Private mcvF As Double
   Private mcvM As Double
   Private mcvLhyd As Double
   ''' <summary>
   ''' Each of these strings holds a single Greek letter, ready for use in text shown to the user.
   ''' </summary>
   Private mchrOmega As String = "Ω"
   Private mchrPhi As String = "Φ"
   ''' <summary>
   ''' Each of these Single fields carries about seven significant digits, unlike the Double fields
   ''' above, and multiplying one by a Double widens the result to Double.
   ''' </summary>
   Private mPhi_t, mPhi_c, mPhi_b, mPhi_v As Single
   Private mOmega_t, mOmega_c, mOmega_b, mOmega_v As Single
End Class
