Partial Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form

    Public WithEvents lbl_period As System.Windows.Forms.Label
    Public WithEvents im_ec_end_s As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_st_s As System.Windows.Forms.PictureBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents lbl_rotation As System.Windows.Forms.Label
    Public WithEvents lbl_gen_8 As System.Windows.Forms.Label
    Public WithEvents lbl_deflection As System.Windows.Forms.Label
    Public WithEvents lbl_gen_7 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label

    Public WithEvents lbl_max_moment As System.Windows.Forms.Label
    Public WithEvents lbl_max_shear As System.Windows.Forms.Label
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
