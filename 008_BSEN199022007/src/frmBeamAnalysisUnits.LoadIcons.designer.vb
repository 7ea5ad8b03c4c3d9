Partial Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    Public WithEvents lbl_gen_10 As System.Windows.Forms.Label
    Public WithEvents lbl_dist As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents lbl_moment As System.Windows.Forms.Label
    Public WithEvents lbl_shear As System.Windows.Forms.Label
    Public WithEvents lbl_gen_6 As System.Windows.Forms.Label
    Public WithEvents lbl_gen_5 As System.Windows.Forms.Label
    Public WithEvents img_moment As System.Windows.Forms.PictureBox
    Public WithEvents lbl_load_icons As System.Windows.Forms.Label
    Public WithEvents lbl_error As System.Windows.Forms.Label
    Public WithEvents img_trap_load As System.Windows.Forms.PictureBox
    Public WithEvents img_UDL As System.Windows.Forms.PictureBox
    Public WithEvents img_point_load As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_end_f As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_st_f As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_end_p As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_st_p As System.Windows.Forms.PictureBox
    Public WithEvents lbl_gen_3 As System.Windows.Forms.Label
End Class
