Partial Class frm2DResults
    Inherits System.Windows.Forms.Form

    Public WithEvents _lblGeneral_8 As Label
    Public WithEvents _lblGeneral_7 As Label
    Public WithEvents _lblGeneral_12 As Label
    Public WithEvents _lblGeneral_11 As Label
    Public WithEvents _lblGeneral_13 As Label
    Public WithEvents fraMemberDescr As GroupBox
    Public WithEvents Timer0 As Timer
    Public WithEvents cmdCodeCheck As Button
    Public WithEvents cmd_Npts As Button
    Public WithEvents txt_Npts As TextBox
    Public WithEvents _lblGeneral_2 As Label
    Public WithEvents Frame2 As GroupBox
    Public WithEvents cmd_member_plot As Button
    Public WithEvents txt_memb As TextBox
    Public WithEvents memb_lbl_error As Label
    Public WithEvents _lblGeneral_3 As Label
    Public WithEvents Frame1 As GroupBox
    Public WithEvents cmd_to_loading As Button
    Public WithEvents pic_plots As PictureBox
    Public WithEvents lblSelMemberi As Label
    Public WithEvents lbl_error As Label
End Class
