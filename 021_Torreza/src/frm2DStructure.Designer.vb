Partial Class frm2DStructure
    Inherits System.Windows.Forms.Form

    Public WithEvents fraIncrements As System.Windows.Forms.GroupBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents cmd_zoom_6 As System.Windows.Forms.Button
    Public WithEvents txt_width As System.Windows.Forms.TextBox
    Public WithEvents cmd_zoom_0 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_1 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_2 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_3 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_4 As System.Windows.Forms.Button
    Public WithEvents cmd_zoom_5 As System.Windows.Forms.Button
    Public WithEvents txtSnapTo As System.Windows.Forms.TextBox
    Public WithEvents cmd_new_structure As System.Windows.Forms.Button
    Public WithEvents cmd_to_geometry As System.Windows.Forms.Button
    Public WithEvents pic_2D_frame As System.Windows.Forms.PictureBox
    Public WithEvents tabStructure_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents tabStructure_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents tabStructure_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents tabStructure As System.Windows.Forms.TabControl
    Public WithEvents lblStructureFile_1 As System.Windows.Forms.Label
    Public WithEvents lblStructureFile_0 As System.Windows.Forms.Label
    Public WithEvents imgAxis_0 As System.Windows.Forms.PictureBox
    Public WithEvents imgAxis_1 As System.Windows.Forms.PictureBox
    Public WithEvents imgWidth_1 As System.Windows.Forms.PictureBox
    Public WithEvents imgWidth_0 As System.Windows.Forms.PictureBox
    Public WithEvents lblSnapTo As System.Windows.Forms.Label
    Public WithEvents lbl_error As System.Windows.Forms.Label
    Public WithEvents lbl_width_1 As System.Windows.Forms.Label
    Public WithEvents lbl_width_0 As System.Windows.Forms.Label
    Public WithEvents lbl_y As System.Windows.Forms.Label
    Public WithEvents lbl_x As System.Windows.Forms.Label
    Public WithEvents lbl_cursor_2 As System.Windows.Forms.Label
    Public WithEvents lbl_cursor_1 As System.Windows.Forms.Label
    Public WithEvents lbl_cursor_0 As System.Windows.Forms.Label
End Class
