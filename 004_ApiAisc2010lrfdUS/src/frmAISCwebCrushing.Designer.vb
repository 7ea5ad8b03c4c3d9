Partial Class frmAISCwebCrushing
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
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
    Public WithEvents opt360 As System.Windows.Forms.RadioButton
	Public WithEvents opt1989 As System.Windows.Forms.RadioButton
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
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
	Public WithEvents lblWebCrippling1 As System.Windows.Forms.Label
	Public WithEvents fra3_ As System.Windows.Forms.GroupBox
	Public WithEvents chkLWYend As System.Windows.Forms.CheckBox
	Public WithEvents chkLWY As System.Windows.Forms.CheckBox
	Public WithEvents lblIR_LWY As System.Windows.Forms.Label
	Public WithEvents lblPassFail_LWY As System.Windows.Forms.Label
	Public WithEvents lblWebYielding2 As System.Windows.Forms.Label
	Public WithEvents lblWebYielding1 As System.Windows.Forms.Label
	Public WithEvents fra2_ As System.Windows.Forms.GroupBox
	Public WithEvents chkFLBend As System.Windows.Forms.CheckBox
	Public WithEvents chkFLB As System.Windows.Forms.CheckBox
	Public WithEvents lblIR_LFB As System.Windows.Forms.Label
	Public WithEvents lblPassFail_LFB As System.Windows.Forms.Label
	Public WithEvents lblFlangeBending2 As System.Windows.Forms.Label
	Public WithEvents lblFlangeBending1 As System.Windows.Forms.Label
	Public WithEvents fra1_ As System.Windows.Forms.GroupBox
	Public WithEvents txtFyw As System.Windows.Forms.TextBox
#End Region 
End Class
