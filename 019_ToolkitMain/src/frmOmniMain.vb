' Holds the form's designer-generated declarations: a tooltip, a label, a group box, a link label
' and three menu items, plus private fields for application text, registration details, remaining
' days, a licence data file name and a client object.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmOmniMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Declared WithEvents, so Handles clauses in the class can bind to these controls' events.
    ''' </summary>
    Friend WithEvents lblLine1 As Label
    Friend WithEvents mnuCheckUpdatesNow As ToolStripMenuItem
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents LinkLabel_DORROVIK As LinkLabel
    Friend WithEvents mnuHelpLicenceServer As ToolStripMenuItem
    Friend WithEvents mnuCheckUpdatesOnStartUp As ToolStripMenuItem

    Private mRegisteredUser As String
    Private mDaysRemaining As Integer
    Private mAppLegalDisclaimer As String
    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mAppHelpFileName As String
    Private mAppHomeDirectory As String

    ''' <summary>
    ''' Declared without WithEvents, so Handles clauses cannot bind to this client's events.
    ''' </summary>
    Private mClient As SecureOnCloudClient.SOCClient

    Private mLicenceDataFileName As String

End Class
