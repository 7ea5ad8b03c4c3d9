Partial Class frm_struct
    Inherits System.Windows.Forms.Form

    Public WithEvents lbl_error As System.Windows.Forms.Label
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents _lbl_general_20 As System.Windows.Forms.Label
    Public WithEvents _lbl_general_19 As System.Windows.Forms.Label
    Public WithEvents _lbl_general_18 As System.Windows.Forms.Label
    Public WithEvents _lbl_general_12 As System.Windows.Forms.Label
    Public WithEvents _lbl_general_8 As System.Windows.Forms.Label
    Public WithEvents _lbl_general_11 As System.Windows.Forms.Label
    Public WithEvents _lbl_general_10 As System.Windows.Forms.Label
    Public WithEvents _lbl_general_9 As System.Windows.Forms.Label
    Public WithEvents _lbl_general_7 As System.Windows.Forms.Label
    Public WithEvents _lbl_general_6 As System.Windows.Forms.Label
    Public WithEvents lbl_general_5 As System.Windows.Forms.Label
    Public WithEvents _lbl_general_4 As System.Windows.Forms.Label
    Public WithEvents lbl_general_3 As System.Windows.Forms.Label
    Public WithEvents _lbl_general_2 As System.Windows.Forms.Label
    Public WithEvents lbl_general_1 As System.Windows.Forms.Label
    Public WithEvents lbl_general_0 As System.Windows.Forms.Label
    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
End Class
