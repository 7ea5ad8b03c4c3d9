' Defines the constructor, disposal and control fields of a Windows Forms window, as one part of a
' partial class that other parts extend. The constructor builds the form's controls, and Dispose
' releases the shared components container before the base form cleans up. The control fields are
' declared WithEvents so that event handlers elsewhere in the class can attach through Handles
' clauses. A Boolean flag, which starts as False, and four single-character strings are shared
' state for the rest of the class.
Partial Friend Class frmNorsokPunch
    Inherits System.Windows.Forms.Form

    Private mHaveALSload As Boolean = False
    Private mchrGamma As String = "Ɣ"
    Private mchrTheta As String = "Ɵ"
    Private mchrBeta As String = "β"
    Private mchrtau As String = "τ"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form is constructed first and then the controls are built. The control fields
        ' stay Nothing until InitializeComponent runs, so no other code should touch them before
        ' this call.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The components container is released only on an explicit Dispose. When Disposing is
        ' False the call comes from finalization, and other managed objects may already have been
        ' finalized.
        If Disposing Then
            ' The container can be Nothing if no component needed it, so it is checked before
            ' Dispose is called.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's own resources are always released,
        ' whether or not the container existed.
        MyBase.Dispose(Disposing)
    End Sub

#Region "Menu items"
    ''' <summary>
    ''' With WithEvents, assigning a new object to one of these fields moves its Handles-bound event
    ''' handlers to that object and detaches them from the old one.
    ''' </summary>
    Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuFile_3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintOutputM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHelp_4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdCalcDetails As System.Windows.Forms.Button
#End Region

    Public WithEvents lblGammam As System.Windows.Forms.Label
    Public WithEvents lbl_brace_f_2 As System.Windows.Forms.Label
    Public WithEvents lbl_brace_f_1 As System.Windows.Forms.Label
    Public WithEvents lbl_brace_f_0 As System.Windows.Forms.Label
    Public WithEvents _lbl_stresses_4 As System.Windows.Forms.Label
    Public WithEvents lbl_chord_f_2 As System.Windows.Forms.Label
    Public WithEvents lbl_chord_f_1 As System.Windows.Forms.Label
    Public WithEvents lbl_chord_f_0 As System.Windows.Forms.Label
    Public WithEvents _lbl_stresses_3 As System.Windows.Forms.Label
    Public WithEvents _lbl_stresses_2 As System.Windows.Forms.Label
    Public WithEvents _lbl_stresses_1 As System.Windows.Forms.Label
    Public WithEvents _lbl_stresses_0 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents txtInput_4 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_5 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_6 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_10 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_11 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_12 As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents fraLoading As System.Windows.Forms.GroupBox
    Public WithEvents txtInput_15 As System.Windows.Forms.TextBox
    Public WithEvents chkchordCan As System.Windows.Forms.CheckBox
    Public WithEvents optJoint_3 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_0 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_1 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_2 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txtInput_0 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_1 As System.Windows.Forms.TextBox
End Class
