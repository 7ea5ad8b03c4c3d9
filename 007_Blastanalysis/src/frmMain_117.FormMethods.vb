' Holds the state and control declarations for a Windows Forms window, along with its construction
' and disposal. The constructor sets IsInitializing to True, builds the controls through
' InitializeComponent, then sets it back to False. Dispose frees the components container before
' handing off to the base Form. Everything else is field declarations: menu items, twelve load
' radio buttons, a group box, six text boxes and two buttons.
Partial Public Class frmMain_117
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both flags start False on every new instance of the form.
    ''' </summary>
    Dim mIsASCEosc As Boolean = False
    Dim mIsUsingForcing As Boolean = False


    ''' <summary>
    ''' Chr maps code 181 through the system's ANSI code page, so the character stored here depends
    ''' on that code page.
    ''' </summary>
    Dim mchrMu As String = CStr(Chr(181))
    Dim mchrDelta As String = CStr(Chr(181))

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor when Just My Code is on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' IsInitializing stays True for the whole InitializeComponent call. If InitializeComponent
        ' throws, the reset on the next line never runs.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call. On the finalizer path it is False,
        ' and managed components are left alone.
        If Disposing Then
            ' components can be Nothing when the designer created no container, so it is checked
            ' before Dispose.
            If Not components Is Nothing Then components.Dispose()
        End If
        ' The base Form always gets its own disposal call, whichever path was taken.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind handlers to these menu items. Public exposes them to
    ''' code outside the form.
    ''' </summary>
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSDOFPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSDOFPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintSDOF As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSDOFtablePrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSDOFtablePrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintSDOFtable As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBeamCheckPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBeamCheckPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintBeamCheck As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAISCPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAISCPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAISC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintCodeCheck As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDuctPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDuctPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintDuctility As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewDataM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditCopy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdProceed As System.Windows.Forms.Button
    ''' <summary>
    ''' The suffixes 0 to 11 stand in for an index, and the declaration order does not follow it.
    ''' </summary>
    Public WithEvents optLoad_10 As System.Windows.Forms.RadioButton
    Public WithEvents optLoad_9 As System.Windows.Forms.RadioButton
    Public WithEvents optLoad_8 As System.Windows.Forms.RadioButton
    Public WithEvents optLoad_0 As System.Windows.Forms.RadioButton
    Public WithEvents optLoad_1 As System.Windows.Forms.RadioButton
    Public WithEvents optLoad_2 As System.Windows.Forms.RadioButton
    Public WithEvents optLoad_5 As System.Windows.Forms.RadioButton
    Public WithEvents optLoad_4 As System.Windows.Forms.RadioButton
    Public WithEvents optLoad_3 As System.Windows.Forms.RadioButton
    Public WithEvents optLoad_7 As System.Windows.Forms.RadioButton
    Public WithEvents optLoad_6 As System.Windows.Forms.RadioButton
    Public WithEvents optLoad_11 As System.Windows.Forms.RadioButton
    Public WithEvents _frageneral_1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The text boxes are suffixed 0 to 5, and number 5 is declared after cmdUserSDOF.
    ''' </summary>
    Public WithEvents txtUserSDOF_0 As System.Windows.Forms.TextBox
    Public WithEvents txtUserSDOF_1 As System.Windows.Forms.TextBox
    Public WithEvents txtUserSDOF_2 As System.Windows.Forms.TextBox
    Public WithEvents txtUserSDOF_3 As System.Windows.Forms.TextBox
    Public WithEvents txtUserSDOF_4 As System.Windows.Forms.TextBox
    Public WithEvents cmdUserSDOF As System.Windows.Forms.Button
    Public WithEvents txtUserSDOF_5 As System.Windows.Forms.TextBox
End Class
