Namespace AISC_360_16_10
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents txtInput_2 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_3 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_4 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_5 As System.Windows.Forms.TextBox
    Public WithEvents lstSteelGrade As System.Windows.Forms.ListBox
    Public WithEvents txtInput_7 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_8 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_9 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_10 As System.Windows.Forms.TextBox
    Public WithEvents txt_Fy As System.Windows.Forms.TextBox
    Public WithEvents cmd_calc_loads As System.Windows.Forms.Button
    Public WithEvents cmdReset As System.Windows.Forms.Button
    Public WithEvents optIPmoment_0 As System.Windows.Forms.RadioButton
    Public WithEvents optIPmoment_1 As System.Windows.Forms.RadioButton
    Public WithEvents fraInPlaneMoment As System.Windows.Forms.GroupBox
    Public WithEvents _lblLine_3 As System.Windows.Forms.Label
    Public WithEvents _lblLine_2 As System.Windows.Forms.Label
    Public WithEvents _lblLine_1 As System.Windows.Forms.Label
    Public WithEvents _lblLine_0 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents imgShape_0 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_1 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_3 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_2 As System.Windows.Forms.PictureBox
    Public WithEvents lblGeneral_0 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_3 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_4 As System.Windows.Forms.Label
    Public WithEvents lblCmx As System.Windows.Forms.Label
    Public WithEvents lblCmy As System.Windows.Forms.Label
    Public WithEvents lblGeneral_7 As System.Windows.Forms.Label
    Public WithEvents lbl_LTB_L As System.Windows.Forms.Label
    Public WithEvents lbl_KxL As System.Windows.Forms.Label
    Public WithEvents lbl_KyL As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_11 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_12 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_14 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_15 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_13 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_16 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_1 As System.Windows.Forms.Label
    Public WithEvents lbl_Fy_set As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
End Class
End Namespace
