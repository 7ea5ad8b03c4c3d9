Partial Class frm_convert_units
    Inherits System.Windows.Forms.Form

    Public WithEvents opt_O_4 As System.Windows.Forms.RadioButton
    Public WithEvents opt_O_3 As System.Windows.Forms.RadioButton
    Public WithEvents opt_O_2 As System.Windows.Forms.RadioButton
    Public WithEvents opt_O_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt_O_0 As System.Windows.Forms.RadioButton
    Public WithEvents txt_O As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents lbl_out_O_7 As System.Windows.Forms.Label
    Public WithEvents lbl_out_O_0 As System.Windows.Forms.Label
    Public WithEvents lbl_out_O_1 As System.Windows.Forms.Label
    Public WithEvents lbl_out_O_2 As System.Windows.Forms.Label
    Public WithEvents lbl_out_O_3 As System.Windows.Forms.Label
    Public WithEvents lbl_out_O_6 As System.Windows.Forms.Label
    Public WithEvents lbl_out_O_5 As System.Windows.Forms.Label
    Public WithEvents lbl_out_O_4 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents _tabConvert_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents tabConvert As System.Windows.Forms.TabControl
End Class
