Partial Class frmAISCwebCrushing
    Inherits System.Windows.Forms.Form

    Public WithEvents txtFyf As System.Windows.Forms.TextBox
    Public WithEvents optASD As System.Windows.Forms.RadioButton
    Public WithEvents optLRFD As System.Windows.Forms.RadioButton
    Public WithEvents fraMethod As System.Windows.Forms.GroupBox
    Public WithEvents lblPhiNonstandard As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents lblMdesU As System.Windows.Forms.Label
    Public WithEvents lblFdesU As System.Windows.Forms.Label
    Public WithEvents lblUnbrlU As System.Windows.Forms.Label
    Public WithEvents lblkU As System.Windows.Forms.Label
    Public WithEvents lblNbearU As System.Windows.Forms.Label
    Public WithEvents lblFywU As System.Windows.Forms.Label
    Public WithEvents lblFyfU As System.Windows.Forms.Label
    Public WithEvents lblMa_u As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents lblSectiontw As System.Windows.Forms.Label
    Public WithEvents lblSectionTf As System.Windows.Forms.Label
    Public WithEvents lblSectionB As System.Windows.Forms.Label
    Public WithEvents lblSectionD As System.Windows.Forms.Label
    Public WithEvents lblSection As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents lblError As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
