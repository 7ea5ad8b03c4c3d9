Namespace AISC_360_22
Partial Class frmAISCwebCrushing
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        mSectPropsData = New cSectionPropertiesData()
        mchrOmega = "Ω"
        mchrPhi = "Ø"
        IsInitialising = True
        InitializeComponent()
        IsInitialising = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintOutput As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSetFactors As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdReset As System.Windows.Forms.Button
    Public WithEvents cmdApply As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents txtOmega_5 As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_5 As System.Windows.Forms.TextBox
    Public WithEvents txtOmega_4 As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_4 As System.Windows.Forms.TextBox
    Public WithEvents txtOmega_3 As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_3 As System.Windows.Forms.TextBox
    Public WithEvents txtOmega_2 As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_2 As System.Windows.Forms.TextBox
    Public WithEvents txtOmega_1 As System.Windows.Forms.TextBox
    Public WithEvents txtPhi_1 As System.Windows.Forms.TextBox
    Public WithEvents lblErrorFactors As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents lblOmega As System.Windows.Forms.Label
    Public WithEvents lblPhi As System.Windows.Forms.Label
    Public WithEvents fraPhiOmega As System.Windows.Forms.GroupBox
    Public WithEvents txtOut As System.Windows.Forms.TextBox
    Public WithEvents txtMua_WSB As System.Windows.Forms.TextBox
    Public WithEvents txtUnbracedL As System.Windows.Forms.TextBox
    Public WithEvents chkWSBrestrained As System.Windows.Forms.CheckBox
    Public WithEvents chkWSB As System.Windows.Forms.CheckBox
    Public WithEvents lblWSBnote As System.Windows.Forms.Label
    Public WithEvents lblPassFail_WSB As System.Windows.Forms.Label
    Public WithEvents lblIR_WSB As System.Windows.Forms.Label
    Public WithEvents lblWSB2 As System.Windows.Forms.Label
    Public WithEvents lblWSB1 As System.Windows.Forms.Label
    Public WithEvents fra4_ As System.Windows.Forms.GroupBox
    Public WithEvents txtFBForce As System.Windows.Forms.TextBox
    Public WithEvents optUnitsSI As System.Windows.Forms.RadioButton
    Public WithEvents optUnitsUS As System.Windows.Forms.RadioButton
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents txtDistanceK As System.Windows.Forms.TextBox
    Public WithEvents txtBearingN As System.Windows.Forms.TextBox
    Public WithEvents Combo_sect As System.Windows.Forms.ComboBox
    Public WithEvents lstSections As System.Windows.Forms.ListBox
    Public WithEvents chkCBWend As System.Windows.Forms.CheckBox
    Public WithEvents chkCBW As System.Windows.Forms.CheckBox
    Public WithEvents lblIR_CBW As System.Windows.Forms.Label
    Public WithEvents lblPassFail_CBW As System.Windows.Forms.Label
    Public WithEvents lblCompressionBuckling2 As System.Windows.Forms.Label
    Public WithEvents lblCompressionBuckling1 As System.Windows.Forms.Label
    Public WithEvents fra5_ As System.Windows.Forms.GroupBox
    Public WithEvents chkWCend As System.Windows.Forms.CheckBox
    Public WithEvents chkWC As System.Windows.Forms.CheckBox
    Public WithEvents lblIR_WC As System.Windows.Forms.Label
    Public WithEvents lblPassFail_WC As System.Windows.Forms.Label
    Public WithEvents lblWebCrippling2 As System.Windows.Forms.Label
End Class
End Namespace
