Namespace AISC_360_22
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmBeamAnalysisTorsion
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' The debugger steps over this constructor because it is marked as non-user code.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' The flag is True only while InitializeComponent runs. Setting control properties there
		' can raise events on WithEvents fields, so handlers can check it to ignore those calls.
		IsInitialising = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitialising = False
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public dlgPrint As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents cmdDeleteLoadCase As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents optBendingMinor As System.Windows.Forms.RadioButton
	Friend WithEvents optBendingMajor As System.Windows.Forms.RadioButton
    Friend WithEvents grdloading As System.Windows.Forms.DataGridView
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents mnuFileOpen As ToolStripMenuItem
    Friend WithEvents mnuFileSave As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents mnuRecentFilesM As ToolStripMenuItem
    Friend WithEvents dlgOpen As OpenFileDialog
    Friend WithEvents dlgSave As SaveFileDialog
    Friend WithEvents lblSpan As Label
    Friend WithEvents lblLine1 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents mnuPrint As ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As ToolStripMenuItem
#End Region
    ''' <summary>
    ''' This defaults to False and is only True during the constructor's InitializeComponent call.
    ''' </summary>
    Dim IsInitialising As Boolean
    Private load_info As String 'user supplied loading data
    Private mArea As Double 'section area
    Private mIxx As Double '2nd moment of area about the xx axis
    Private mIyy As Double '2nd moment of area about the yy axis
    Private mIbend As Double '2nd moment of area about the design axis
    Private mSpan As Double 'member length
    Private mLoad_w1 As Double 'uniform load 1 (UDL)
    Private mLoad_w2 As Double 'uniform load 2 (UDL)
    Private mDist_l1 As Double 'distance to start of UDL
    Private mDist_l2 As Double 'distance to end of UDL
    ''' <summary>
    ''' Short limits these counts to 32767.
    ''' </summary>
    Private mNode_loads As Short 'number of point loads
    Private mMember_loads As Short 'number of member loads
    Private mLoadcount As Short 'total number of loads
    Private mNode_loadcount As Short
    Private mHaveLoadError As Boolean
    Private mLoadsExist As Boolean
    Private mchrDelta As String = "Δ"
    Private ec_start As String 'string to return direction of load at start
    Private ec_end As String 'string to return direction of load at end
    Private ec As String 'temp string for direction of load
    ''' <summary>
    ''' This is Nothing until it is ReDim'd, so it must be sized before any element is read.
    ''' </summary>
    Private loadcomb(,) As Double 'array of load information
    Private array_count As Short 'ponter for load array
    Private mLoadType As String 'string to hold load type "U" = UDL , "V" = varying, "N" = node
    Private mLoadKey As Single 'variable used to identify if load is added to the collection
    ''' <summary>
    ''' These collections are created with the form, so they are never Nothing. A VB Collection is
    ''' indexed from 1, not 0.
    ''' </summary>
    Private mcLoads As New Collection
    Private mcLoadsAnalysis As New Collection
    Private mLoadSelfWeight As BeamLoad
    Private i_points As Short 'number of calculation points
    ''' <summary>
    ''' These result arrays are Nothing until sized, and are meant to hold one value for each
    ''' calculation point.
    ''' </summary>
    Private SF_tot() As Double 'array to hold the shear force at the calculation points
    Private BM_tot() As Double 'array to hold the bending moment at the calculation points
    Private delta_tot() As Double 'array to hold the deflection at the calculation points
    Private rotation_tot() As Double 'array to hold the rotation at the calculation points
    Private max_mom_loc As Short 'pointer to maximum moment caluclation point
    Private mMaxSF As Double 'maximum shear force
    Private mMaxBM As Double 'max bending moment
    Private mMaxDefn As Double 'max deflection
    ''' <summary>
    ''' A Single keeps only about 7 significant digits. Widened to Double, this value is not exactly
    ''' equal to Math.PI.
    ''' </summary>
    Private Const pi As Single = 3.1415927 'Pi
    Private NLD(,) As Double 'Nodal loadings
    Private MLD(,) As Double
    Private ND(,) As Double 'Nodal deflections
    Private nodal_load() As Double 'nodal load at the calculation points
    Private mGravity As Double 'gravitational constant
    Private period As Double 'oscilating period of beam
    Private mYoungsModulus As Double 'modulus fo elasticity
    Private mUnits As String 'analysis units
    ''' <summary>
    ''' These conversion factors are 0 until they are assigned, so any conversion done before then
    ''' gives 0.
    ''' </summary>
    Private mcvL As Double 'constant to convert lengths to m
    Private mcvP As Double 'constant to convert loads to N
    Private mcvM As Double 'constant to convert moment to Nm
    Private mcvL2 As Double 'constant to convert section props to m^2
    Private mcvL4 As Double 'constatnt to convert I to m^4
    Private mcvMass As Single 'constant to convert mass
    Private mwSteel As Single 'constant to convert steel density to kgs/m3
	''' <summary>
	''' Self weight is left out of the analysis unless this is set to True.
	''' </summary>
	Private mAddSelfWeight As Boolean = False 'boolean variable to state whether self weight is to be included in the analysis
    Private mS As cSectionProperties
	Private mRegisteredUser As String 'string variable for name of the current user
	Private mFooter1 As String 'string variable for error message footer
	Private mFooter2 As String 'string variable for error message footer
	Private mFooter3 As String 'string variable for error message footer
    Private mBMplot As Short 'pointer for BM_SF plot data
    Private mIsPrintPreview As Boolean 'boolean to define whether to use print preview
    Private mPrintFull As Boolean 'boolean to define whether to print gussets etc...
    Private mgrdLoading_row As Integer
    Private mgrdLoading_col As Integer

    'file variables
    Private mCurrentInputDataFile As String
    ''' <summary>
    ''' Dim at class level declares a Private field, and the array is Nothing until it is sized.
    ''' </summary>
    Dim mAnalysisArray(,) As Double

End Class
End Namespace
