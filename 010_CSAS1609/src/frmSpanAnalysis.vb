Imports System.IO

Imports ConsoleApplication1.CSA_S16_09
Imports SectionProperties.AISC
Imports UserData_NET.UserDataManager
Imports CommonSteelMethods.commonSteelClass
Imports SRCalcTime

Imports SecureOnCloudClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuFileSave As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents RecentFilesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents dlgSave As SaveFileDialog
    Friend WithEvents mnuViewSections As ToolStripMenuItem
    Friend WithEvents Label17 As Label
    Friend WithEvents optUnitsUS As RadioButton
    Friend WithEvents optUnitsSI As RadioButton
    Friend WithEvents Label6 As Label
    Friend WithEvents fraUnits As GroupBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents CopyPlotToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblDelta0 As Label
    Friend WithEvents lblDelta1 As Label
    Friend WithEvents lblDelta2 As Label
    Friend WithEvents lblDelta3 As Label
    Friend WithEvents lblDelta4 As Label
    Friend WithEvents lblDelta5 As Label
    Friend WithEvents mnuHelp As ToolStripMenuItem
    Friend WithEvents mnuHelpAbout As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblDefln5 As Label
    Friend WithEvents lblDefln4 As Label
    Friend WithEvents lblDefln3 As Label
    Friend WithEvents lblDefln2 As Label
    Friend WithEvents lblDefln1 As Label
    Friend WithEvents lblDefln0 As Label
    Friend WithEvents Label2 As Label
    '*********************************************
    'UPDATE CODE IN CheckSectionClassData routine for all sections in the section database file. If not, program will freeze up if shapes added to database!
    '*********************************************
    Private IsInitialising As Boolean
    Private mLoadType As String          'user-selected load type
    Private mLoadKey As Short               'user-sec load type
    ''' <summary>
    ''' The default of five matches the fixed set of five span text boxes, grids, tab pages and load
    ''' collections; a larger count would have no controls or collection to use.
    ''' </summary>
    Private mNumbSpans As Short = 5           'the total number of spans
    Private mTotalLength As Double            'the total length of all spans
    ''' <summary>
    ''' No New here, so this stays Nothing until assigned and must not be read before then.
    ''' </summary>
    Private mcBeams As Collection   'a collection of beam objects
    ''' <summary>
    ''' There is one VB Collection per span, created with the form so each is empty rather than
    ''' Nothing. Collection indexes start at 1, not 0.
    ''' </summary>
    Private mcLoads1 As New Collection     'a collection of Span1 load objects
    Private mcLoads2 As New Collection     'a collection of Span2 load objects
    Private mcLoads3 As New Collection     'a collection of Span3 load objects
    Private mcLoads4 As New Collection     'a collection of Span4 load objects
    Private mcLoads5 As New Collection     'a collection of Span5 load objects
    Private mUnits As String                 'specifies whether the analysis is done in SI or US units
    ''' <summary>
    ''' 501 result points per span; the arrays built from this count grow with it.
    ''' </summary>
    Private mNumBeamNodes As Integer = 501   'number of shear/moment results along each span's beam
    Private mNumbNodesTotal As Long         'total number of nodes in entire beam
    Private mEC_start As String         'end condition for left end of beam (simple, free, cantilevered)
    Private mEC_end As String     'end condition for right end of beam (simple, free, cantilevered)
    'ANALYSIS OUTPUTS
    Private mDy() As Double             'array of vertical deflections of each span
    ''' <summary>
    ''' The output arrays are declared without bounds and stay Nothing until sized, so code reading
    ''' them before an analysis has run needs a guard.
    ''' </summary>
    Private mBM_plot() As Double        'array of bending moments 
    Private mSF_plot() As Double        'array of shear forces
    Private mNodesX() As Double         'array of horizontal positions along the beam
    ''' <summary>
    ''' Node numbers are held as Double although they count positions.
    ''' </summary>
    Private mSupportsNode() As Double   'array of node numbers where supports are located
    Private mSupportMoments() As Double 'array of moment over supports
    ''' <summary>
    ''' Starts True, so the beam counts as stable until a check sets it False and fills
    ''' mSupportText.
    ''' </summary>
    Private mSupportIsStable As Boolean = True 'flag that shows whether beam is stable or not
    Private mSupportText As String      'explanatory text if beam is NOT stable
    Private mcBeams_DrawLoads As New Collection 'collection of load objects to be drawn on beam
    ''' <summary>
    ''' The maxima start at zero and keep that value until an analysis writes them.
    ''' </summary>
    Private mDy_max As Double           'max deflection of all spans for SLS
    Private mSF_max As Double           'max shear of all spans for ULS
    Private mBM_pos_max As Double       'max positive moment for all spans for ULS
    Private mBM_neg_max As Double       'max negative moment for all spans for ULS
    Private mBM_support_max As Double   'max support moment for all spans for ULS
    Private mBM_span_max As Double      'max span moment for all spans for ULS
    Private mchrDelta As String = "Δ" 'defines character code for deflection
    'SECTION PROPERTIES DECLARATIONS
    Private mSectionDataFile As String      'the filename and fullpath to the section data database file used
    Private mSelectedShape As String = "ALL"    'specifies the selected shape ("W", "C", etc) or "ALL" (default)
    Private mReverseOrder As Boolean = False    'flag that specifies if the section list is to be in incremental mass order
    ''' <summary>
    ''' Stays Nothing until a section is chosen, unlike mSectData, which is created with the form.
    ''' </summary>
    Private mBeamSection As cSectionProperties      'the current section selected
    Private mSectData As New cSectionPropertiesData     'object to hold the section data
    'HELP FILES
    Private mPageCount As Short           'subscript for the current pagefile

    ''' <summary>
    ''' These strings are Nothing until they are set.
    ''' </summary>
    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mAppHelpFileName As String
    Private mAppHomeDirectory As String
    Private mRegisteredUser As String

    'the form that called this one
    Private mCallingForm As Object
    'the object holding the data back to the calling form
    Private mCallingObject As Object

    'global licencing and passing data variables
    Private mClient As SOCClient
    Private mLicenceDataFileName As String
    Private mIsCalledFromExe As Boolean = False

    ''' <summary>
    ''' The debugger steps over this designer-style constructor rather than stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The flag is True only while InitializeComponent runs, so handlers that check it can
        ' ignore the change events raised as the designer assigns initial values.
        IsInitialising = True
        InitializeComponent()
        ' Cleared only after every control exists; handlers firing from here on may safely read
        ' any of them.
        IsInitialising = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form is disposed even if disposing the component list
        ' throws.
        Try
            ' The components container stays Nothing when the designer adds no components, so it
            ' must be tested before use.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
