Namespace AISC_360_22
Partial Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form

    Public WithEvents img_point_load As PictureBox
    Public WithEvents im_ec_end_f As PictureBox
    Public WithEvents im_ec_st_f As PictureBox
    Public WithEvents im_ec_end_p As PictureBox
    Public WithEvents im_ec_st_p As PictureBox
    Public WithEvents lbl_gen_3 As Label
End Class
End Namespace
