Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents cmdSN003 As System.Windows.Forms.Button
    Public WithEvents lstSteelGrade As System.Windows.Forms.ListBox
    Public WithEvents txtInput_6 As System.Windows.Forms.TextBox
    Public WithEvents optHydro_0 As System.Windows.Forms.RadioButton
    Public WithEvents optHydro_1 As System.Windows.Forms.RadioButton
    Public WithEvents cmdHydroData As System.Windows.Forms.Button
    Public WithEvents fraHydrostatic As System.Windows.Forms.GroupBox
    Public WithEvents txtInput_12 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_11 As System.Windows.Forms.TextBox
    Public WithEvents cmdBetaFactors As System.Windows.Forms.Button
    Public WithEvents txtInput_0 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_1 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_2 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_3 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_4 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_5 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_7 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_8 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_9 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_10 As System.Windows.Forms.TextBox
    Public WithEvents txt_Fy As System.Windows.Forms.TextBox
    Public WithEvents cmdBeamAnalysis As System.Windows.Forms.Button
    Public WithEvents cmdReset As System.Windows.Forms.Button
    Public WithEvents _lblLine_2 As System.Windows.Forms.Label
    Public WithEvents _lblLine_1 As System.Windows.Forms.Label
    Public WithEvents _lblLine_0 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_25 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_17 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_16 As System.Windows.Forms.Label
    Public WithEvents imgShape_2 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_3 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_1 As System.Windows.Forms.PictureBox
    Public WithEvents lblGeneral_0 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_3 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_4 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_5 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_6 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_7 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_8 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_9 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_10 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_11 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_12 As System.Windows.Forms.Label
End Class
