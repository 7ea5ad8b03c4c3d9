Namespace AISC_360_22
Partial Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    Public WithEvents lbl_gen_10 As Label
    Public WithEvents lbl_dist As Label
    Public WithEvents Label11 As Label
    Public WithEvents lbl_moment As Label
    Public WithEvents lbl_shear As Label
    Public WithEvents lbl_gen_6 As Label
    Public WithEvents lbl_gen_5 As Label
    Public WithEvents img_moment As PictureBox
    Public WithEvents lbl_load_icons As Label
    Public WithEvents lbl_error As Label
    Public WithEvents img_trap_load As PictureBox
    Public WithEvents img_UDL As PictureBox
    Public WithEvents img_point_load As PictureBox
    Public WithEvents im_ec_end_f As PictureBox
    Public WithEvents im_ec_st_f As PictureBox
    Public WithEvents im_ec_end_p As PictureBox
    Public WithEvents im_ec_st_p As PictureBox
    Public WithEvents lbl_gen_3 As Label
End Class
End Namespace
