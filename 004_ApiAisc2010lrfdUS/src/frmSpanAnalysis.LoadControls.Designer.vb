Partial Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    Public WithEvents picUDL As System.Windows.Forms.PictureBox
    Public WithEvents picMoment As System.Windows.Forms.PictureBox
    Public WithEvents picTrap As System.Windows.Forms.PictureBox
    Public WithEvents picPoint As System.Windows.Forms.PictureBox
    Public WithEvents frame_load As System.Windows.Forms.GroupBox
    Public WithEvents txt_load_w_0 As System.Windows.Forms.TextBox
    Public WithEvents txt_dist_l_1 As System.Windows.Forms.TextBox
    Public WithEvents txt_dist_l_0 As System.Windows.Forms.TextBox
    Public WithEvents txt_load_w_1 As System.Windows.Forms.TextBox
    Public WithEvents lbl_load_units_2 As System.Windows.Forms.Label
    Public WithEvents lbl_load_units_3 As System.Windows.Forms.Label
    Public WithEvents lbl_load_units_1 As System.Windows.Forms.Label
    Public WithEvents lbl_load_units_0 As System.Windows.Forms.Label
    Public WithEvents lbl_load_l_1 As System.Windows.Forms.Label
    Public WithEvents lbl_load_l_0 As System.Windows.Forms.Label
    Public WithEvents lbl_load_w_1 As System.Windows.Forms.Label
    Public WithEvents lbl_load_w_0 As System.Windows.Forms.Label
    Public WithEvents cmdAddLoad As System.Windows.Forms.Button
    Public WithEvents cboSectionFile As System.Windows.Forms.ComboBox
End Class
