Namespace AISC_360_16_10
Partial Class frmAISC_360_16_angle
    Inherits System.Windows.Forms.Form


    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkE5_shortleg As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optF10_Rest_M As System.Windows.Forms.RadioButton
    Friend WithEvents optF10_Rest_C As System.Windows.Forms.RadioButton
    Friend WithEvents optF10_Rest_N As System.Windows.Forms.RadioButton
    Friend WithEvents lblE5_L2 As System.Windows.Forms.Label
    Friend WithEvents lblE5_L1 As System.Windows.Forms.Label
    Friend WithEvents txtE5_L2 As System.Windows.Forms.TextBox
    Friend WithEvents txtE5_L1 As System.Windows.Forms.TextBox
    Friend WithEvents lblF10_L As System.Windows.Forms.Label
    Friend WithEvents txtF10_L As System.Windows.Forms.TextBox
    Public WithEvents txtFvv_X As System.Windows.Forms.TextBox
    Public WithEvents txtMyy As System.Windows.Forms.TextBox
    Public WithEvents txtMxx As System.Windows.Forms.TextBox
    Public WithEvents txtPax As System.Windows.Forms.TextBox
    Public WithEvents lblGen_3 As System.Windows.Forms.Label
    Public WithEvents lblGen_2 As System.Windows.Forms.Label
    Public WithEvents lblGen_1 As System.Windows.Forms.Label
    Public WithEvents lblGen_0 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_0 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_1 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_7 As System.Windows.Forms.Label
    Friend WithEvents txtF10_Cb As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents optUnits_0 As System.Windows.Forms.RadioButton
    Public WithEvents optUnits_1 As System.Windows.Forms.RadioButton
    Public WithEvents txtFy As System.Windows.Forms.TextBox
    Public WithEvents lstGrade As System.Windows.Forms.ListBox
    Public WithEvents lblLine1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_2 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_3 As System.Windows.Forms.Label
    Public WithEvents lblSetFy As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdViewCalcs As System.Windows.Forms.Button
    Public WithEvents lblGeneral_12 As System.Windows.Forms.Label
    Public WithEvents lblShear1 As System.Windows.Forms.Label
    Public WithEvents lblResults_Fvx As System.Windows.Forms.Label
    Public WithEvents lblChapter_H As System.Windows.Forms.Label
    Public WithEvents lblOut_12 As System.Windows.Forms.Label
    Public WithEvents lblOut_13 As System.Windows.Forms.Label
    Public WithEvents lblOut_14 As System.Windows.Forms.Label
    Public WithEvents lblOut_15 As System.Windows.Forms.Label
    Public WithEvents lblOut_16 As System.Windows.Forms.Label
    Public WithEvents lblOut_17 As System.Windows.Forms.Label
    Public WithEvents lblOut_18 As System.Windows.Forms.Label
    Public WithEvents lblChapter_H_1 As System.Windows.Forms.Label
    Public WithEvents lblPassFail_11 As System.Windows.Forms.Label
    Public WithEvents lblPassFail_Fvx As System.Windows.Forms.Label
    Public WithEvents picSection As System.Windows.Forms.PictureBox
    Public WithEvents lblGeneral_10 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_9 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_8 As System.Windows.Forms.Label
    Public WithEvents lblGrade As System.Windows.Forms.Label
    Public WithEvents lblSection As System.Windows.Forms.Label
End Class
End Namespace
