Partial Class frm_calc_forces
    Inherits System.Windows.Forms.Form

    Public WithEvents lst_nodes As System.Windows.Forms.ListBox
    Public WithEvents cmd_analyse As System.Windows.Forms.Button
    Public WithEvents cmdClearSupports As System.Windows.Forms.Button
    Public WithEvents cmd_add_supp As System.Windows.Forms.Button
    Public WithEvents pic_comb As System.Windows.Forms.PictureBox
    Public WithEvents pic_support As System.Windows.Forms.PictureBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lbl_warn As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents img_support5 As System.Windows.Forms.PictureBox
    Public WithEvents img_support4 As System.Windows.Forms.PictureBox
    Public WithEvents img_support3 As System.Windows.Forms.PictureBox
    Public WithEvents img_support2 As System.Windows.Forms.PictureBox
    Public WithEvents img_support1 As System.Windows.Forms.PictureBox
    Public WithEvents img_support0 As System.Windows.Forms.PictureBox
End Class
