' A Windows Forms form that holds a tooltip, two menu items and a button, and keeps a client
' object and a licence data file name as private state; its constructor marks the form as
' initializing while the designer builds the controls.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frm_struct
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' Initializing is True while InitializeComponent runs and is set back to False once it
        ' returns.
        Me.Initializing = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Initializing = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The component container is released only when Disposing is True, not when Dispose is
        ' called with False.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnuFileEdit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSaveAnode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdViewCalcDetails As System.Windows.Forms.Button
#End Region

	Dim Initializing As Boolean 
	
    ''' <summary>
    ''' mClient starts as Nothing.
    ''' </summary>
    Private mClient As SecureOnCloudClient.SOCClient = Nothing
    Private mLicenceDataFileName As String

End Class
