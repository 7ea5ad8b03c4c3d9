Partial Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

    Public WithEvents Opt_ec_end_S As System.Windows.Forms.RadioButton
    Public WithEvents Opt_ec_end_N As System.Windows.Forms.RadioButton
    Public WithEvents Opt_ec_end_F As System.Windows.Forms.RadioButton
    Public WithEvents Opt_ec_end_P As System.Windows.Forms.RadioButton
    Public WithEvents frame_ec_end As System.Windows.Forms.GroupBox
    Public WithEvents Opt_ec_start_S As System.Windows.Forms.RadioButton
    Public WithEvents Opt_ec_start_N As System.Windows.Forms.RadioButton
    Public WithEvents Opt_ec_start_F As System.Windows.Forms.RadioButton
    Public WithEvents Opt_ec_start_P As System.Windows.Forms.RadioButton
    Public WithEvents frame_ec_start As System.Windows.Forms.GroupBox
    Public WithEvents txt_span As System.Windows.Forms.TextBox
    Public WithEvents lblUnits As System.Windows.Forms.Label
    Public WithEvents lblInstructions As System.Windows.Forms.Label
    Public WithEvents _lbl_memb_5 As System.Windows.Forms.Label
    Public WithEvents _lbl_memb_4 As System.Windows.Forms.Label
    Public WithEvents _lbl_memb_3 As System.Windows.Forms.Label
    Public WithEvents _lbl_memb_2 As System.Windows.Forms.Label
    Public WithEvents _lbl_memb_1 As System.Windows.Forms.Label
    Public WithEvents lblLine As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lbl_section As System.Windows.Forms.Label
    Public WithEvents im_ec_end_s As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_st_s As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_end_f As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_st_f As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_end_p As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_st_p As System.Windows.Forms.PictureBox
    Public WithEvents _lbl_gen_3 As System.Windows.Forms.Label
End Class
