' Declares the controls, dialogs and menu items that the designer wires up for this form, along
' with form-level state for beams, loads, node arrays, plot results, units, section data,
' application details and a client object. The constructor sets IsInitialising only around
' InitializeComponent. Dispose releases the designer's component container and then hands off to
' the base form. Most array and object fields start as Nothing and must be assigned before use,
' while the load collections and the section data object exist as soon as the form is constructed.
Option Explicit On

Imports Microsoft.Win32

Imports SecureOnCloudClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses in this class bind to these controls, and assigning a
    ''' new instance to one of these fields moves the attached handlers to the new control.
    ''' </summary>
    Friend WithEvents cmdRunAnalysis As System.Windows.Forms.Button
    Friend WithEvents picPlot_SFD As System.Windows.Forms.PictureBox
    Friend WithEvents picPlot_BMD As System.Windows.Forms.PictureBox
    Friend WithEvents cmdDeleteSpanLoad As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteAllSpanLoads As System.Windows.Forms.Button
    Friend WithEvents lblMaxShear As System.Windows.Forms.Label
    Friend WithEvents lblMaxM1 As System.Windows.Forms.Label
    Friend WithEvents lblMaxM2 As System.Windows.Forms.Label
    Friend WithEvents lblSFD As System.Windows.Forms.Label
    Friend WithEvents lblBMD As System.Windows.Forms.Label
    Friend WithEvents hscCursor As System.Windows.Forms.HScrollBar
    Friend WithEvents picCursor As System.Windows.Forms.PictureBox
    Friend WithEvents lblBeam As System.Windows.Forms.Label
    Friend WithEvents lblMomentValue As System.Windows.Forms.Label
    Friend WithEvents lblShearValue As System.Windows.Forms.Label
    Friend WithEvents lblDeflectionMax As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDefn As System.Windows.Forms.Label
    Friend WithEvents lblDistance As System.Windows.Forms.Label
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblDeflection As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents mnuPrintOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrinter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents cmdUseShearValue As System.Windows.Forms.Button
    Friend WithEvents cmdUseMomentValue As System.Windows.Forms.Button
    Friend WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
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


    ''' <summary>
    ''' True only while InitializeComponent runs in the constructor, so code that reads it can tell
    ''' designer setup apart from events raised later.
    ''' </summary>
    Private IsInitialising As Boolean


    Dim mLoadType As String
    Dim mLoadKey As Short

    ''' <summary>
    ''' Defaults to five spans, the same as the number of per-span load collections declared below.
    ''' </summary>
    Dim mNumbSpans As Short = 5  'Default to 5 spans
    Dim mTotalLength As Double
    ''' <summary>
    ''' Declared without New, so it stays Nothing until assigned, unlike the five load collections,
    ''' which exist as empty collections as soon as the form is built.
    ''' </summary>
    Dim mcBeams As Collection
    Dim mcLoads1 As New Collection
    Dim mcLoads2 As New Collection
    Dim mcLoads3 As New Collection
    Dim mcLoads4 As New Collection
    Dim mcLoads5 As New Collection

    Dim mUnits As String
    ''' <summary>
    ''' Starts at 501 nodes per beam rather than being computed, and as a count of points it spans
    ''' 500 intervals.
    ''' </summary>
    Dim mNumBeamNodes As Integer = 501
    Dim mNumbNodesTotal As Long
    Dim mEC_start As String
    Dim mEC_end As String
    ''' <summary>
    ''' These result arrays have no bounds here and remain Nothing until sized with ReDim, so
    ''' reading them before that raises a NullReferenceException.
    ''' </summary>
    Dim mDy() As Double
    Dim mBM_plot() As Double
    Dim mSF_plot() As Double
    Dim mNodesX() As Double
    Dim mSupportsNode() As Double
    Dim mSupportMoments() As Double
    ''' <summary>
    ''' Starts True, so the support state counts as stable until code sets it False.
    ''' </summary>
    Dim mSupportIsStable As Boolean = True
    Dim mSupportText As String
    Dim mcBeams_DrawLoads As New Collection
    Dim mDy_max As Double
    Dim mSF_max As Double
    Dim mBM_pos_max As Double
    Dim mBM_neg_max As Double
    Dim mBM_support_max As Double
    Dim mBM_span_max As Double
    ''' <summary>
    ''' Holds the Greek capital delta character as a string.
    ''' </summary>
    Dim mchrDelta As String = "Δ"

    'Shape that has been selected (RHS,CHS,I etc)
    Dim mSectionDataFile As String
    ''' <summary>
    ''' The shape filter starts at "ALL" and ordering starts un-reversed.
    ''' </summary>
    Dim mSelectedShape As String = "ALL"
    Dim mReverseOrder As Boolean = False

    'Objects
    Dim mBeamSection As cSectionProperties
    ''' <summary>
    ''' mSectData is created with the form, whereas mBeamSection stays Nothing until assigned.
    ''' </summary>
    Dim mSectData As New cSectionPropertiesData

    Dim mPageCount As Short
    Dim mAppName As String
    Dim mAppVersion As String
    Dim mAppVersionDate As String
    Dim mAppAboutMessage As String
    Dim mAppHelpFileName As String
    Dim mAppHomeDirectory As String
    Dim mRegisteredUser As String
    ''' <summary>
    ''' These are typed As Object, so any member call on them is late-bound and checked only at run
    ''' time.
    ''' </summary>
    Dim mCallingForm As Object
    Dim mCallingObject As Object

    ''' <summary>
    ''' The client type comes from the imported SecureOnCloudClient namespace, and the field is
    ''' Nothing until assigned.
    ''' </summary>
    Private mClient As SOCClient
    Dim mLicenceDataFileName As String
    Dim mIsCalledFromExe As Boolean = False

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        IsInitialising = True
        InitializeComponent()
        IsInitialising = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone, and components can also be Nothing if the designer added none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
