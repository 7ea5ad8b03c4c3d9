<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm2DResults
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        ' The base Form must be built before InitializeComponent creates and attaches the child
        ' controls; every control field below is Nothing until that call returns.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False only when called from the finalizer; the components container is
        ' touched only on the True path.
        If Disposing Then
            ' components stays Nothing when the designer added no non-visual components, so this
            ' guard is needed before calling Dispose.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths so the form's window handle and controls are always
        ' released.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to this field's events; the same
    ''' applies to dlgSave.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this field; assigning another control to the field
    ''' moves those handlers to the new control.
    ''' </summary>
    Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuFile_1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuViewResultsFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPlot As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOutput As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBar As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewNodes As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewMembers As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewSupports As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuScreen_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuScreen_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuScreen_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScreenM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMemberDescrFont As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHTMLhelp_1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents cmdRotateFontCancel As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_6 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_0 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_1 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_2 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_3 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_4 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_5 As System.Windows.Forms.Button
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents Timer3 As System.Windows.Forms.Timer
    Public WithEvents Timer4 As System.Windows.Forms.Timer
    Public WithEvents Timer5 As System.Windows.Forms.Timer
    Public WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Public WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Public WithEvents chkMoment As System.Windows.Forms.CheckBox
    Public WithEvents chkShear As System.Windows.Forms.CheckBox
    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents chkNodes As System.Windows.Forms.CheckBox
    Public WithEvents chkDeflections As System.Windows.Forms.CheckBox
    Public WithEvents chkAxial As System.Windows.Forms.CheckBox
    Public WithEvents chkSupports As System.Windows.Forms.CheckBox
    Public WithEvents cmdRedraw As System.Windows.Forms.Button
    Public WithEvents chkMembers As System.Windows.Forms.CheckBox
    Public WithEvents chkMemberDesc As System.Windows.Forms.CheckBox
    Public WithEvents mnuPlotPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPlotPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOutputPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOutputPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents chk_plot_values As System.Windows.Forms.CheckBox
    Public WithEvents chkLoads As System.Windows.Forms.CheckBox
    Public WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Public WithEvents mnuCopyPlot As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdHelpMemberPlot As System.Windows.Forms.Button
    Public WithEvents cmdHelpSections As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtTextRotAngleMembDesc As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtTextRotAngleNodeDisplacements As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtTextRotAngleMembLoads As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblRotateTextError As System.Windows.Forms.Label
    Public WithEvents chkPrintPlotLandscape As System.Windows.Forms.CheckBox
    Public WithEvents Label5 As System.Windows.Forms.Label
#End Region

    'N.B. To rewind the page when printing, keep an array of position values indexed by page number

    ' mouse-drag implementation from http://www.vbforums.com/showthread.php?t=288573    
    Friend m_StartPoint As Point
    ''' <summary>
    ''' Friend makes this point, like m_StartPoint, readable and writable from anywhere in the
    ''' assembly, not only from this form.
    ''' </summary>
    Friend m_LastPoint As Point

    ''' <summary>
    ''' Short, so the selected member index is limited to 32767.
    ''' </summary>
    Private SelMemberi As Short
    Private BMD_plotted As Boolean
    ''' <summary>
    ''' A Double field holds 0 until first assigned, so the scale is zero before any value is stored
    ''' here.
    ''' </summary>
    Private mScaleFactor As Double 'semi-global variable to store current scale factor
    Private mOffsetX As Double 'semi-global variable to store current x offset  
    Private mOffsetY As Double 'semi-global variable to store current Y offset
    ''' <summary>
    ''' Short, so the same 32767 limit applies to this index.
    ''' </summary>
    Private fi_Plotted As Short 'finite element index for shear diagram plot
    Private flgDeflection As Boolean 'plot check boxes
    Private flgShear As Boolean
    Private flgMoment As Boolean
    Private flgAxial As Boolean
    Private flgLoads As Boolean
    Private flgMembers As Boolean
    Private flgNodes As Boolean
    Private flgSupports As Boolean
    Private flgMemberID As Boolean
    'following temp variables store previous state of flags
    Private flgDeflectionV As Boolean
    Private flgShearV As Boolean
    Private flgMomentV As Boolean
    Private flgAxialV As Boolean
    Private flgLoadsV As Boolean
    Private flgMembersV As Boolean
    Private flgNodesV As Boolean
    Private flgSupportsV As Boolean
    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the Private fields above.
    ''' </summary>
    Dim mRotatedTextAngleForces As Single  'used to set rotated text placement
    Dim mRotatedTextAngleMemberLoads As Single  'used to set rotated text placement
    Dim mRotatedTextNodeDisplacements As Single  'used to set rotated text placement
    Dim mRotatedTextMemberDesc As Single  'used to set rotated text placement
    Dim mFontHeight As Single 'global to keep current font height from being lost
    ''' <summary>
    ''' Starts False, so no zoom rectangle counts as in progress when the form opens.
    ''' </summary>
    Dim mDrawRectangleInProgress As Boolean 'used to reset the plot after drawing zoom rectangle
    Dim mLastX As Single 'mouse coordinates; dont ask me why these are needed;
    Dim mStartX As Single
    Dim mStartY As Single
    Dim mLastY As Single
    Dim mToLoading As Boolean
    ''' <summary>
    ''' Starts False, so printing runs without the preview setting until this flag is set.
    ''' </summary>
    Dim mIsPrintPreview As Boolean 'flag to prevent writing of temp versions of plot files when printing
    ''' <summary>
    ''' Short limits page numbers to 32767; with Visual Basic's default integer overflow checks, an
    ''' increment past that throws OverflowException.
    ''' </summary>
    Dim mPageNumber As Short 'used to track the page number as printing progresses
    ''' <summary>
    ''' Same Short range limit as mPageNumber.
    ''' </summary>
    Dim mPageCount As Short 'used to track the number of pages in the document being printed
    ' Next row of the displacement, member force and reaction tables after a page break.
    Dim ccpgcount As Short
    Dim cnpgcount As Short
    Dim cbpgcount As Short

End Class
