Namespace AISC_360_22
Partial Class frmAISCwebCrushing
    Inherits System.Windows.Forms.Form

    Public WithEvents lblWebCrippling1 As Label
    Public WithEvents fra3_ As GroupBox
    Public WithEvents chkLWYend As CheckBox
    Public WithEvents chkLWY As CheckBox
    Public WithEvents lblIR_LWY As Label
    Public WithEvents lblPassFail_LWY As Label
    Public WithEvents lblWebYielding2 As Label
    Public WithEvents lblWebYielding1 As Label
    Public WithEvents fra2_ As GroupBox
    Public WithEvents chkFLBend As CheckBox
    Public WithEvents chkFLB As CheckBox
    Public WithEvents lblIR_LFB As Label
    Public WithEvents lblPassFail_LFB As Label
    Public WithEvents lblFlangeBending2 As Label
    Public WithEvents lblFlangeBending1 As Label
    Public WithEvents fra1_ As GroupBox
    Public WithEvents txtFyw As TextBox
    Public WithEvents txtFyf As TextBox
    Public WithEvents optASD As RadioButton
    Public WithEvents optLRFD As RadioButton
    Public WithEvents fraMethod As GroupBox
    Public WithEvents lblPhiNonstandard As Label
    Public WithEvents Label13 As Label
    Public WithEvents lblMdesU As Label
    Public WithEvents lblFdesU As Label
    Public WithEvents lblUnbrlU As Label
    Public WithEvents lblkU As Label
    Public WithEvents lblNbearU As Label
    Public WithEvents lblFywU As Label
    Public WithEvents lblFyfU As Label
    Public WithEvents lblMa_u As Label
    Public WithEvents Label11 As Label
    Public WithEvents lblSectiontw As Label
    Public WithEvents lblSectionTf As Label
    Public WithEvents lblSectionB As Label
    Public WithEvents lblSectionD As Label
    Public WithEvents lblSection As Label
    Public WithEvents Label8 As Label
    Public WithEvents lblError As Label
    Public WithEvents Label7 As Label
    Public WithEvents Label10 As Label
    Public WithEvents Label9 As Label
    Public WithEvents Label6 As Label
    Public WithEvents Label5 As Label
    Public WithEvents Label4 As Label
    Public WithEvents Label3 As Label
    Public WithEvents Label2 As Label
    Public WithEvents Label1 As Label
End Class
End Namespace
