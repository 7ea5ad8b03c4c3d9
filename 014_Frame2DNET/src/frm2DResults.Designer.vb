Partial Class frm2DResults
    Inherits System.Windows.Forms.Form


    Public WithEvents cmdRotateFontDone As System.Windows.Forms.Button
    Public WithEvents txtTextRotAngleMembForces As System.Windows.Forms.TextBox
    Public WithEvents optMemberDescAngle As System.Windows.Forms.RadioButton
    Public WithEvents optMemberDescParallel As System.Windows.Forms.RadioButton
    Public WithEvents txtPlotFontsize As System.Windows.Forms.TextBox
    Public WithEvents _lblGeneral_12 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_11 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_13 As System.Windows.Forms.Label
    Public WithEvents fraMemberDescr As System.Windows.Forms.GroupBox
    Public WithEvents Timer0 As System.Windows.Forms.Timer
    Public WithEvents cmdCodeCheck As System.Windows.Forms.Button
    Public WithEvents cmd_Npts As System.Windows.Forms.Button
    Public WithEvents txt_Npts As System.Windows.Forms.TextBox
    Public WithEvents _lblGeneral_2 As System.Windows.Forms.Label
    Public WithEvents cmd_member_plot As System.Windows.Forms.Button
    Public WithEvents txt_memb As System.Windows.Forms.TextBox
    Public WithEvents memb_lbl_error As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_3 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmd_to_loading As System.Windows.Forms.Button
    Public WithEvents pic_plots As System.Windows.Forms.PictureBox
    Public WithEvents lblSelMemberi As System.Windows.Forms.Label
    Public WithEvents lbl_error As System.Windows.Forms.Label
End Class
