' Declares the designer-side half of a results window for a 2D analysis. It holds the menu, print,
' timer and checkbox controls the form exposes, plus private fields that keep drawing, selection
' and printing state between events. Construction calls InitializeComponent. Dispose releases the
' designer's component container and then hands off to the base form.
Imports System.Math
Imports System.Drawing.Printing

Imports Torreza.Torreza2DGeometry
Imports Torreza.Torreza2DAnalysis
Imports Torreza.Torreza2DPlots
Imports Torreza.TorrezaV5Regressor

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm2DResults
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Fields declared without WithEvents, such as this tooltip and the save dialog, cannot be
    ''' named in Handles clauses. The WithEvents fields can, and assigning a new control to one of
    ''' them moves its handlers to that control automatically.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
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
    Public WithEvents _mnuScreen_3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScreenM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMemberDescrFont As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHTMLhelp_1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents txtFontInput_2 As System.Windows.Forms.TextBox
    Public WithEvents cmdMemberDescr_1 As System.Windows.Forms.Button
    Public WithEvents cmdMemberDescr_0 As System.Windows.Forms.Button
    Public WithEvents txtFontInput_0 As System.Windows.Forms.TextBox
    Public WithEvents optMemberDescr_1 As System.Windows.Forms.RadioButton
    Public WithEvents optMemberDescr_0 As System.Windows.Forms.RadioButton
    Public WithEvents txtFontInput_1 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents chkMoment As System.Windows.Forms.CheckBox
    Friend WithEvents chkShear As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkNodes As System.Windows.Forms.CheckBox
    Friend WithEvents chkDeflections As System.Windows.Forms.CheckBox
    Friend WithEvents chkAxial As System.Windows.Forms.CheckBox
    Friend WithEvents chkSupports As System.Windows.Forms.CheckBox
    Friend WithEvents cmdRedraw As System.Windows.Forms.Button
    Friend WithEvents chkMembers As System.Windows.Forms.CheckBox
    Friend WithEvents chkMemberDesc As System.Windows.Forms.CheckBox
    Friend WithEvents mnuPlotPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPlotPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOutputPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOutputPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chk_plot_values As System.Windows.Forms.CheckBox
    Friend WithEvents chkLoads As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCopyPlot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkWaveProfile As System.Windows.Forms.CheckBox

#Region "Private declaration region"
    ''' <summary>
    ''' These points are Friend rather than Private, so other code in the assembly can read or set
    ''' them. Both are the origin (0,0) until assigned.
    ''' </summary>
    Friend m_StartPoint As Point
    Friend m_LastPoint As Point

    Private SelMemberi As Short
    Private BMD_plotted As Boolean
    ''' <summary>
    ''' Numeric fields start at zero, so a scale factor read before it is set is 0. Dividing a
    ''' Double by it gives infinity or NaN rather than raising an exception.
    ''' </summary>
    Private mScaleFactor As Double
    Private mOffsetX As Double
    Private mOffsetY As Double
    Private fi_Plotted As Short
    ''' <summary>
    ''' Every flag starts False. Each plain flag from Deflection to Supports has a counterpart
    ''' ending in V below; flgMemberID is the only one without a V partner.
    ''' </summary>
    Private flgDeflection As Boolean
    Private flgShear As Boolean
    Private flgMoment As Boolean
    Private flgAxial As Boolean
    Private flgLoads As Boolean
    Private flgMembers As Boolean
    Private flgNodes As Boolean
    Private flgSupports As Boolean
    Private flgMemberID As Boolean
    Private flgDeflectionV As Boolean
    Private flgShearV As Boolean
    Private flgMomentV As Boolean
    Private flgAxialV As Boolean
    Private flgLoadsV As Boolean
    Private flgMembersV As Boolean
    Private flgNodesV As Boolean
    Private flgSupportsV As Boolean
    Private mMemberDescrAngle As Single
    ''' <summary>
    ''' Short caps these heights at 32767, and assigning a larger value raises an OverflowException.
    ''' </summary>
    Private mFontHeight As Short
    Private mFontHeightPrint As Short
    ''' <summary>
    ''' Starts False, so until it is set no rectangle is considered in progress.
    ''' </summary>
    Private mDrawRectangleInProgress As Boolean

    ''' <summary>
    ''' The start and last coordinates are Single and default to 0 until assigned.
    ''' </summary>
    Private mLastX As Single
    Private mStartX As Single

    Private mStartY As Single
    Private mLastY As Single

    ''' <summary>
    ''' Defaults to False, and the page number and count below start at 0 until assigned.
    ''' </summary>
    Private mIsPrintPreview As Boolean
    Private mPageNumber As Short
    Private mPageCount As Short
#End Region

#Region "Unused region variables"
    Dim df As Short
    Dim dg As Short
    Dim dh As Short
    Dim di As Short
    Dim dj As Short
    Dim dk As Short
    Dim dl As Short
    Dim dm As Short
    Dim dn As Short
    Dim dp As Short
    Dim dq As Short
    Dim dr As Short
#End Region

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only when Disposing is True, meaning Dispose was called
        ' directly rather than from the finalizer, because during finalization those objects may
        ' already have been collected.
        If Disposing Then
            ' The container can be Nothing, so it is checked before Dispose is called on it.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether Disposing is True or False, so the form's own resources are
        ' released on both paths.
        MyBase.Dispose(Disposing)
    End Sub

End Class
