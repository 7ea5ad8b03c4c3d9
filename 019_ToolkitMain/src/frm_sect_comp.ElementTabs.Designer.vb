Partial Class frm_sect_comp
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents txt_rect_4 As System.Windows.Forms.TextBox
	Public WithEvents txt_rect_3 As System.Windows.Forms.TextBox
	Public WithEvents txt_rect_2 As System.Windows.Forms.TextBox
	Public WithEvents txt_rect_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_rect_0 As System.Windows.Forms.TextBox
	Public WithEvents _lbl_rect_4 As System.Windows.Forms.Label
	Public WithEvents _lbl_rect_3 As System.Windows.Forms.Label
	Public WithEvents _lbl_rect_2 As System.Windows.Forms.Label
	Public WithEvents _lbl_rect_1 As System.Windows.Forms.Label
	Public WithEvents _lbl_rect_0 As System.Windows.Forms.Label
	Public WithEvents _img_elem_0 As System.Windows.Forms.PictureBox
	Public WithEvents _tabElement_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents Frame2 As System.Windows.Forms.Panel
	Public WithEvents frame_circ As System.Windows.Forms.GroupBox
	Public WithEvents cmd_elem_1 As System.Windows.Forms.Button
	Public WithEvents cmdClear_1 As System.Windows.Forms.Button
	Public WithEvents txt_circ_0 As System.Windows.Forms.TextBox
	Public WithEvents txt_circ_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_circ_2 As System.Windows.Forms.TextBox
	Public WithEvents txt_circ_3 As System.Windows.Forms.TextBox
	Public WithEvents _lbl_circ_0 As System.Windows.Forms.Label
	Public WithEvents _Label2_0 As System.Windows.Forms.Label
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents _img_elem_1 As System.Windows.Forms.PictureBox
	Public WithEvents _tabElement_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents Frame3 As System.Windows.Forms.Panel
	Public WithEvents frame_arc As System.Windows.Forms.GroupBox
	Public WithEvents cmdClear_2 As System.Windows.Forms.Button
	Public WithEvents fraCofG As System.Windows.Forms.GroupBox
	Public WithEvents cmdArc_CofG_1 As System.Windows.Forms.Button
	Public WithEvents lbl_arc_9 As System.Windows.Forms.Label
	Public WithEvents lbl_arc_8 As System.Windows.Forms.Label
	Public WithEvents lbl_arc_7 As System.Windows.Forms.Label
	Public WithEvents cmd_elem_2 As System.Windows.Forms.Button
	Public WithEvents txt_arc_0 As System.Windows.Forms.TextBox
	Public WithEvents txt_arc_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_arc_2 As System.Windows.Forms.TextBox
	Public WithEvents txt_arc_3 As System.Windows.Forms.TextBox
	Public WithEvents txt_arc_4 As System.Windows.Forms.TextBox
	Public WithEvents txt_arc_5 As System.Windows.Forms.TextBox
	Public WithEvents cmdArc_CofG_0 As System.Windows.Forms.Button
	Public WithEvents _lbl_arc_0 As System.Windows.Forms.Label
	Public WithEvents _lbl_arc_1 As System.Windows.Forms.Label
	Public WithEvents _lbl_arc_2 As System.Windows.Forms.Label
	Public WithEvents _lbl_arc_3 As System.Windows.Forms.Label
	Public WithEvents _lbl_arc_4 As System.Windows.Forms.Label
	Public WithEvents _lbl_arc_5 As System.Windows.Forms.Label
	Public WithEvents _lbl_arc_6 As System.Windows.Forms.Label
#End Region 
End Class
