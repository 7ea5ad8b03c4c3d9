Partial Class frmFrameGeometry
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents img_opt_2 As System.Windows.Forms.PictureBox
	Public WithEvents img_frame_0 As System.Windows.Forms.PictureBox
	Public WithEvents lbl_angles_4 As System.Windows.Forms.Label
	Public WithEvents lbl_angles_3 As System.Windows.Forms.Label
	Public WithEvents lbl_angles_2 As System.Windows.Forms.Label
	Public WithEvents lbl_angles_1 As System.Windows.Forms.Label
	Public WithEvents lbl_angles_0 As System.Windows.Forms.Label
	Public WithEvents lbl_node_6 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_3 As System.Windows.Forms.Label
	Public WithEvents img_opt_1 As System.Windows.Forms.PictureBox
	Public WithEvents img_opt_0 As System.Windows.Forms.PictureBox
	Public WithEvents img_frame_1 As System.Windows.Forms.PictureBox
	Public WithEvents lbl_node_5 As System.Windows.Forms.Label
	Public WithEvents lbl_node_4 As System.Windows.Forms.Label
	Public WithEvents lbl_node_3 As System.Windows.Forms.Label
	Public WithEvents _lbl_node_2 As System.Windows.Forms.Label
	Public WithEvents _lbl_node_1 As System.Windows.Forms.Label
	Public WithEvents _lbl_node_0 As System.Windows.Forms.Label
	Public WithEvents lbl_input_9 As System.Windows.Forms.Label
	Public WithEvents lbl_input_8 As System.Windows.Forms.Label
	Public WithEvents lbl_error As System.Windows.Forms.Label
	Public WithEvents lbl_input_7 As System.Windows.Forms.Label
	Public WithEvents lbl_input_6 As System.Windows.Forms.Label
	Public WithEvents lbl_output_2 As System.Windows.Forms.Label
	Public WithEvents lbl_output_1 As System.Windows.Forms.Label
	Public WithEvents lbl_output_0 As System.Windows.Forms.Label
	Public WithEvents lbl_input_4 As System.Windows.Forms.Label
	Public WithEvents lbl_input_2 As System.Windows.Forms.Label
	Public WithEvents img_frame_2 As System.Windows.Forms.PictureBox
#End Region
End Class
