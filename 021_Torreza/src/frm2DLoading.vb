' Declares the designer-built part of a Windows Forms window for entering loads on a
' two-dimensional structure. It holds the window's controls: menus, tab pages with grids for node
' loads, current, marine growth and TorreZa data, wave text boxes, apply and clear buttons, and
' plot picture boxes. It also holds form-level analysis arrays and running force totals. The
' constructor calls InitializeComponent before anything else on the form is used, and Dispose
' releases the components container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm2DLoading
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Without WithEvents, the tooltip's events cannot be bound with a Handles clause, unlike most
    ''' controls here.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets methods declared with a Handles clause on these fields receive their events;
    ''' assigning a new control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBar As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewNodes As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewMembers As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewSupports As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewStructure As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCalculator As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHTMLhelp_1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_exit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents _img_node_load_0 As System.Windows.Forms.PictureBox
    Public WithEvents TabPageNodeLoads As System.Windows.Forms.TabPage
    Public WithEvents TabPageTorreZas As System.Windows.Forms.TabPage
    Public WithEvents tabLoads As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Declared without WithEvents, so the save dialog is used through direct calls such as
    ''' ShowDialog rather than through event handlers.
    ''' </summary>
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update these controls
    ''' directly.
    ''' </summary>
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents cmd_to_geometry As System.Windows.Forms.Button
    Public WithEvents cmd_analyse As System.Windows.Forms.Button
    Public WithEvents lbl_error As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend fields are visible only inside this assembly. The Public fields above are limited the
    ''' same way because the class itself is Friend.
    ''' </summary>
    Friend WithEvents grid_node_loads As System.Windows.Forms.DataGridView
    Friend WithEvents txtCurrentVelFactor As System.Windows.Forms.TextBox
    Friend WithEvents txtSeaBed_Ycoord As System.Windows.Forms.TextBox
    Friend WithEvents txtCrest_Xcoord As System.Windows.Forms.TextBox
    Friend WithEvents txtStillWaterDepth As System.Windows.Forms.TextBox
    Friend WithEvents txtWavePeriod As System.Windows.Forms.TextBox
    Friend WithEvents txtWaveHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grdCurrent As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents picPlotCurrent As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents grdMarineGrowth As System.Windows.Forms.DataGridView
    Friend WithEvents cmdMG_Clear As System.Windows.Forms.Button
    Friend WithEvents picPlotMG As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkIncludeSelfWeight As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeBuoyancy As System.Windows.Forms.CheckBox
    Friend WithEvents cmdGenerateTorreZas As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLoadFactor_W As System.Windows.Forms.TextBox
    Friend WithEvents txtLoadFactor_D1 As System.Windows.Forms.TextBox
    Friend WithEvents grdTorreZaData As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdCurrentApply As System.Windows.Forms.Button
    Friend WithEvents lblErrorCurrent As System.Windows.Forms.Label
    Friend WithEvents cmdCurrentClear As System.Windows.Forms.Button
    Friend WithEvents lblCurrentApplied As System.Windows.Forms.Label
    Friend WithEvents picCurrentApplied As System.Windows.Forms.PictureBox
    Friend WithEvents picGrowthApplied As System.Windows.Forms.PictureBox
    Friend WithEvents lblGrowthApplied As System.Windows.Forms.Label
    Friend WithEvents lblErrorGrowth As System.Windows.Forms.Label
    Friend WithEvents cmdGrowthApply As System.Windows.Forms.Button
    Friend WithEvents mnuViewAnalysisOutputFile As System.Windows.Forms.ToolStripMenuItem

#Region "VARIABLES AT FORMLEVEL ONLY"


    ''' <summary>
    ''' This is a Microsoft.VisualBasic.Collection, so its items are indexed from 1, not 0.
    ''' </summary>
    Private mColSelfWeightLoads As New Collection 'array of self weight loads

    ''' <summary>
    ''' As a Boolean field, this flag starts out False.
    ''' </summary>
    Private mSettingNodeLoads As Boolean


    Private NL As Short, NR As Short, NN As Short, NM As Short, Ns As Short, ML As Short
    'nodal load array is: (1)=NodeNumber, (2)=DOF, (3) =Magnitude
    Private ND(,) As Double 'node number and coordinates (x,y) & release code
    ''' <summary>
    ''' These array fields are declared without bounds, so each stays Nothing until code assigns or
    ''' ReDims it, and indexing one before then throws.
    ''' </summary>
    Private MB(,) As Double 'member property array
    Private Rs(,) As Double 'reaction array output from AnalyseRoal
    Private NLD(,) As Double 'nodal load array from AnalyseReal
    Private MLD(,) As Double 'member load array=end hoops and axial forces from AnalyseReal
    Private SP(,) As Double 'support array: 1=node number, 2=to defne: K (X), Y, C (+ve couter clockwise) zero=DOF whether rel or supp
    Private FR() As Double   'node freedom array=0 or 1=load/disp array ordering
    Private EST(,) As Double 'End stress array[0] undefined??
    Private EFR() As Double  'ENd freedom array for EST
    Private TP() As Double '0-5 array undefined to date

    ' Add User data variables.     
    Private mjU As Double
    ''' <summary>
    ''' The Vel and Dot suffixes pair with each base name, giving three Double fields for U and
    ''' three for V, and each starts at 0.0.
    ''' </summary>
    Private mjUvel As Double
    Private mjUdot As Double
    Private mjV As Double
    Private mjVvel As Double
    Private mjVdot As Double
    ''' <summary>
    ''' The mj1 group repeats the mj group field for field: six Doubles with the same U and V
    ''' suffixes.
    ''' </summary>
    Private mj1U As Double
    Private mj1Uvel As Double
    Private mj1Udot As Double
    Private mj1V As Double
    Private mj1Vvel As Double
    Private mj1Vdot As Double

    ''' <summary>
    ''' In VB.NET, a single As clause applies to every name in the list, so all five totals are
    ''' Double, start at 0 and can be read by other code in the assembly.
    ''' </summary>
    Public mSumWaveFX, mSumWaveFY, mSumNodeFX, mSumNodeFY, mSumNodeMZ As Double

#End Region

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The WithEvents control fields stay Nothing until InitializeComponent runs, so no code
        ' may touch them before this call returns.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call, so managed components are released
        ' on that path and left alone during finalization.
        If Disposing Then
            ' The components container can be Nothing, so this check avoids a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form always releases its window handle and
        ' child controls.
        MyBase.Dispose(Disposing)
    End Sub

End Class
