' Declares the controls and per-instance state of a Windows Forms window, as one part of a
' designer-generated partial class, with Option Strict Off so the class may use late binding and
' implicit narrowing conversions. Controls declared WithEvents can be tied to handler methods
' through Handles clauses, while ToolTip1, the file dialogs and the components container are plain
' references. The class-level fields hold numbers, flags, strings, collections, a two-dimensional
' array and bitmaps, all private to one form instance and mostly left at their type defaults until
' assigned. Construction runs the base Form constructor, then InitializeComponent with
' IsInitialising held True, and Dispose releases the components container before handing over to
' the base Form.
Option Explicit On
Option Strict Off

Imports AISC_360_16_10.mGlobals
Imports SecureOnCloudClient
Imports AISC_360_16_10.AISC_Member_Data
Imports System.Drawing.Printing
Imports System.Drawing

Namespace AISC_360_16_10
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to this tooltip's events, unlike
    ''' the menu items that follow.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class attach to these menu items' Click
    ''' events with Handles clauses, and VB rebinds those handlers whenever the field is reassigned.
    ''' </summary>
    Public WithEvents mnufileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFactors As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuprintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_calc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConvert As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These dialogs are Public but not WithEvents, so they are shown and read directly rather than
    ''' raising handled events.
    ''' </summary>
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Lbl_sec_data_1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_sec_data_2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_sec_data_3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_sec_data_4 As System.Windows.Forms.Label
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMRU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optDesignASD As System.Windows.Forms.RadioButton
    Friend WithEvents optDesignLRFD As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdShape_CHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_RHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_C As System.Windows.Forms.Button
    Friend WithEvents cmdShape_I As System.Windows.Forms.Button
    Friend WithEvents cmdShape_All As System.Windows.Forms.Button
    Friend WithEvents cmdShape_reverse As System.Windows.Forms.Button
    Friend WithEvents cboSections As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_sec_data_11 As System.Windows.Forms.Label
    Friend WithEvents Lbl_sec_data_5 As System.Windows.Forms.Label
    Friend WithEvents Lbl_sec_data_9 As System.Windows.Forms.Label
    Friend WithEvents Lbl_sec_data_8 As System.Windows.Forms.Label
    Friend WithEvents Lbl_sec_data_7 As System.Windows.Forms.Label
    Friend WithEvents Lbl_sec_data_6 As System.Windows.Forms.Label
    Friend WithEvents Lbl_sec_data_10 As System.Windows.Forms.Label
    Friend WithEvents Lbl_sec_data_0 As System.Windows.Forms.Label
    Friend WithEvents Lbl_sec_data_12 As System.Windows.Forms.Label
    Friend WithEvents lblSw2 As System.Windows.Forms.Label
    Friend WithEvents lblWn2 As System.Windows.Forms.Label
    Friend WithEvents lblEo As System.Windows.Forms.Label
    Friend WithEvents lblSw3 As System.Windows.Forms.Label
    Friend WithEvents fraSection As System.Windows.Forms.GroupBox
    Friend WithEvents fraTorsionLoads As System.Windows.Forms.GroupBox
    Friend WithEvents txtAlphaL As System.Windows.Forms.TextBox
    Friend WithEvents txtTorque As System.Windows.Forms.TextBox
    Friend WithEvents lblTorque As System.Windows.Forms.Label
    Friend WithEvents lbl_L As System.Windows.Forms.Label
    Friend WithEvents txtSpan As System.Windows.Forms.TextBox
    Friend WithEvents btnRunCheck As System.Windows.Forms.Button
    Friend WithEvents txtCalcDetails As System.Windows.Forms.TextBox
    ''' <summary>
    ''' As a WithEvents field, cell and row events of this grid can be handled declaratively; the
    ''' column fields below are separate objects that only appear in a grid once added to its
    ''' Columns collection.
    ''' </summary>
    Friend WithEvents dgvFlexPoints As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnDGVdelete As System.Windows.Forms.Button
    Friend WithEvents lblPhiNonstandard As System.Windows.Forms.Label
    Friend WithEvents lsvLoadCases As System.Windows.Forms.ListView
    Friend WithEvents imgListLoadCases As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents picLoadcase As System.Windows.Forms.PictureBox
    Friend WithEvents lblLoadCase As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvResults As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList_IR As System.Windows.Forms.ImageList
    Friend WithEvents lblSelectedCase As System.Windows.Forms.Label
    Friend WithEvents cmdUserSection As System.Windows.Forms.Button
    Friend WithEvents btnRun2Danalysis As System.Windows.Forms.Button
    Friend WithEvents btnAnalyse2D As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgvTop10 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnHelp2D As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents lblAlphaL As System.Windows.Forms.Label
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Class Level Variables"
    ''' <summary>
    ''' True only while InitializeComponent runs inside the constructor, so any code that reads it
    ''' during that call can tell control setup apart from later user changes.
    ''' </summary>
    Dim IsInitialising As Boolean
    ''' <summary>
    ''' mS and mCC start as Nothing and must be assigned before any member on them is used, whereas
    ''' mSectPropsData is created together with the form because of its New clause.
    ''' </summary>
    Private mS As AISC_360_16_10.cSectionProperties
    Private mCC As AISC_360_16_10.cAISC2016
    Private mSectPropsData As New AISC_360_16_10.cSectionPropertiesData


    ''' <summary>
    ''' Typed As Object, so with Option Strict Off every member access on it is late-bound and
    ''' resolved at run time, and a misspelt member fails only when reached.
    ''' </summary>
    Private mCrun As Object
    '
    Private mTitle As String
    Private mSectionDataFile As String
    Private mUserSectionCancelled As Boolean
    '
    Private mLoadingForm As Boolean
    '
    Private mFy As Single                    'yield strength (ksi)
    Private mGrade As String                    'grade of steel
    ''' <summary>
    ''' Single fields like these default to 0 and Boolean fields to False until code assigns them.
    ''' </summary>
    Private mIsUserFy As Boolean             'flag if yield strength is the actual yield strength
    Private mCb As Single
    Private mCmx As Single
    Private mCmy As Single
    Private mLb As Single
    Private mLcolx As Single
    Private mLcoly As Single
    Private mLcolz As Single
    Private mG5_Lv As Single
    Private mMuy As Double
    Private mPu As Double
    Private mMux As Double
    ''' <summary>
    ''' Kept only to satisfy beam design classes per its comment; nothing shown here reads or writes
    ''' it.
    ''' </summary>
    Private mVuy As Double  '  dummy variable needed for beam design classes
    Private mIsRolled As Boolean
    Private mIsWelded As Boolean
    Private mDesignMethod As String
    Private mSteelThicknessCode As String
    Private mLoadUnits As String                'Force f and moment m
    Private mcvL As Single              'beam current value for length
    Private mcvA As Single              'beam current value for moment arm
    Private mcvP As Single
    Private mcvF As Single              'beam current value for Force (load)
    Private mcvM As Single              'beam current value for moment
    ''' <summary>
    ''' Declared WithEvents so the class can handle events raised by cMruList; it stays Nothing
    ''' until an instance is assigned.
    ''' </summary>
    Friend WithEvents m_MruList As cMruList
    '   Flag if the user wants to use either a different set of phi values
    Private mPhiNonstandard As Boolean = False
    '   Flag if the user wants to use either a different set of Omega value
    Private mOmegaNonstandard As Boolean = False
    '   values of phi and omega when  the user want to over ride the standard values
    Private mPhi_t As Single
    Private mPhi_c As Single
    Private mPhi_b As Single
    Private mPhi_v As Single
    Private mOmega_t As Single
    Private mOmega_c As Single
    Private mOmega_b As Single
    Private mOmega_v As Single

    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mAppHelpFileName As String
    Private mRegisteredUser As String
    Private mDaysRemaining As Integer
    Private mAppHomeDirectory As String
    Private mDLLdetails As String
    '
    Private mSelectedShape As String = "ALL"
    Private mReverseOrder As Boolean = False
    ''' <summary>
    ''' Explicitly Nothing, so any call through mClient before it is assigned raises a
    ''' NullReferenceException.
    ''' </summary>
    Private mClient As SOCClient = Nothing
    Private mLicenceDataFileName As String
    '
    Private mAtorsionConst As Double
    Private mSpanTorsion As Double
    Private mLoadCase As Integer
    Private mLoadCaseDesc As String
    Private mTorque As Double
    Private mZtorque As Double
    ''' <summary>
    ''' VB Collection objects are 1-based, so the first item is at index 1, and both fields are
    ''' Nothing until created with New.
    ''' </summary>
    Private mcolCheckPoints As Collection
    Private mcolIRTopTen As Collection
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until ReDim gives it dimensions; indexing
    ''' it earlier throws.
    ''' </summary>
    Private mAnalysisArray(,) As Double
    Private mE_Young As Double
    Private mG_shear As Double
    Private mCalcDetails As String
    ''' <summary>
    ''' Defaults to True, unlike the other flags in this region, so the check-points table is the
    ''' starting choice.
    ''' </summary>
    Private mUseCheckPointsTable As Boolean = True
    '
    ' to draw Shear force and bending moment diagrams
    '
    Private mImageLoading As Bitmap
    Private mImageSF As Bitmap
    Private mImageBM As Bitmap
    '
    ' Unicode characters used for displaying greek characters
    Private mchrOmega As String = "Ω"
    Private mchrPhi As String = "Φ"
    Private mchrtau As String = "τ"
    Private mchrSigma As String = "σ"
    Private mchrTheta As String = "Ɵ"
    Private mchrAlpha As String = "α"

#End Region

    ''' <summary>
    ''' The debugger steps over code marked DebuggerNonUserCode, so breakpoints here are skipped in
    ''' Just My Code mode.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form must be constructed before InitializeComponent creates and adds child
        ' controls to it.
        MyBase.New()
        ' Raised before InitializeComponent because setting control properties there can fire
        ' event handlers, which can then test this flag.
        IsInitialising = True
        InitializeComponent()
        ' Cleared once setup is complete, so handlers run after construction see False.
        IsInitialising = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True when called through Dispose() and False from the finalizer; managed
        ' components are released only in the True case, since during finalization they may
        ' already be collected.
        If Disposing Then
            ' components is Nothing when no designer component needed the container, so the check
            ' avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call must always run, in both branches, so the form's window handle and its
        ' child controls are released.
        MyBase.Dispose(Disposing)
    End Sub
End Class
End Namespace
