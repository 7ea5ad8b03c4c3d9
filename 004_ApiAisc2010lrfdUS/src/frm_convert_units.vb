' Designer-generated half of a Windows Forms dialog: the constructor builds its controls through
' InitializeComponent, and Dispose releases the components container before the base form cleans
' up. Fields marked WithEvents can have their events bound with Handles clauses. Private strings
' hold version, date, user and unit text, alongside a constant numeric format pattern.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_convert_units
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        ' Form's constructor runs first, and every control field stays Nothing until
        ' InitializeComponent returns.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call (Disposing True); the
        ' base Dispose always runs afterwards.
        If Disposing Then
            ' components stays Nothing unless assigned, so this check avoids a
            ' NullReferenceException.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to ToolTip1's events.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnu_exit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHelpM_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmd_done As System.Windows.Forms.Button
    Public WithEvents opt_L_6 As System.Windows.Forms.RadioButton
    Public WithEvents opt_L_5 As System.Windows.Forms.RadioButton
    Public WithEvents opt_L_4 As System.Windows.Forms.RadioButton
    Public WithEvents opt_L_3 As System.Windows.Forms.RadioButton
    Public WithEvents opt_L_2 As System.Windows.Forms.RadioButton
    Public WithEvents opt_L_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt_L_0 As System.Windows.Forms.RadioButton
    Public WithEvents txt_L As System.Windows.Forms.TextBox
    Public WithEvents lbl_i_L_3 As System.Windows.Forms.Label
    Public WithEvents lbl_i_L_2 As System.Windows.Forms.Label
    Public WithEvents lbl_i_L_1 As System.Windows.Forms.Label
    Public WithEvents lbl_i_L_0 As System.Windows.Forms.Label
    Public WithEvents lbl_m_L_2 As System.Windows.Forms.Label
    Public WithEvents lbl_m_L_1 As System.Windows.Forms.Label
    Public WithEvents lbl_m_L_0 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents _tabConvert_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents opt_F_7 As System.Windows.Forms.RadioButton
    Public WithEvents opt_F_6 As System.Windows.Forms.RadioButton
#End Region

    Private mVersion As String

    Private mVersionDate As String

    Private mRegisteredUser As String 'to identify registered user

    Private mUnit As String

    ''' <summary>
    ''' A class-level Const without a modifier is Private. Used as a Format pattern, it gives three
    ''' decimals and a signed three-digit exponent: 12345 becomes "1.235e+004".
    ''' </summary>
    Const Engineering As String = "0.000e+000"
End Class
