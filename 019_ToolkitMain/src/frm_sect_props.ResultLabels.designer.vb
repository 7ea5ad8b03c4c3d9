Partial Class frm_sect_props
    Inherits System.Windows.Forms.Form

    Public WithEvents lbl_result_0 As System.Windows.Forms.Label
    Public WithEvents _lbl_out_8 As System.Windows.Forms.Label
    Public WithEvents _lbl_out_7 As System.Windows.Forms.Label
    Public WithEvents _lbl_out_6 As System.Windows.Forms.Label
    Public WithEvents _lbl_out_5 As System.Windows.Forms.Label
    Public WithEvents _lbl_out_4 As System.Windows.Forms.Label
    Public WithEvents _lbl_out_3 As System.Windows.Forms.Label
    Public WithEvents _lbl_out_2 As System.Windows.Forms.Label
    Public WithEvents _lbl_out_1 As System.Windows.Forms.Label
    Public WithEvents _lbl_out_0 As System.Windows.Forms.Label
    Public WithEvents lbl_input_7 As System.Windows.Forms.Label
    Public WithEvents lbl_input_6 As System.Windows.Forms.Label
    Public WithEvents lbl_input_5 As System.Windows.Forms.Label
    Public WithEvents lbl_input_4 As System.Windows.Forms.Label
    Public WithEvents lbl_input_3 As System.Windows.Forms.Label
    Public WithEvents lbl_input_2 As System.Windows.Forms.Label
    Public WithEvents lbl_input_1 As System.Windows.Forms.Label
    Public WithEvents lbl_input_0 As System.Windows.Forms.Label
    Public WithEvents img_sec_3 As System.Windows.Forms.PictureBox
    Public WithEvents img_sec_2 As System.Windows.Forms.PictureBox
    Public WithEvents img_sec_1 As System.Windows.Forms.PictureBox
    Public WithEvents img_sec_0 As System.Windows.Forms.PictureBox
End Class
