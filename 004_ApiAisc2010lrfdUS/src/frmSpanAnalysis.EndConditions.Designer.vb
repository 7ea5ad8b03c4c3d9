Partial Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    Public WithEvents frame_ec_start As System.Windows.Forms.GroupBox
    Public WithEvents opt_ec_start_3 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_start_2 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_start_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_start_0 As System.Windows.Forms.RadioButton
    Public WithEvents im_ec_st_s As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_st_f As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_st_p As System.Windows.Forms.PictureBox
    Public WithEvents frame_ec_end As System.Windows.Forms.GroupBox
    Public WithEvents opt_ec_end_3 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_end_2 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_end_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_end_0 As System.Windows.Forms.RadioButton
    Public WithEvents im_ec_end_s As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_end_f As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_end_p As System.Windows.Forms.PictureBox
End Class
