Partial Class frmJointPunch1
    Inherits System.Windows.Forms.Form

    Public WithEvents txtInput_5 As TextBox
    Public WithEvents txtInput_6 As TextBox
    Public WithEvents txtInput_10 As TextBox
    Public WithEvents txtInput_11 As TextBox
    Public WithEvents txtInput_12 As TextBox
    Public WithEvents Label13 As Label
    Public WithEvents Label14 As Label
    Public WithEvents Label15 As Label
    Public WithEvents Label16 As Label
    Public WithEvents Label17 As Label
    Public WithEvents Frame4 As GroupBox
    Public WithEvents txtInput_17 As TextBox
    Public WithEvents txtInput_16 As TextBox
    Public WithEvents txtInput_15 As TextBox
    Public WithEvents chkchordCan As CheckBox
    Public WithEvents optJoint_3 As RadioButton
    Public WithEvents optJoint_0 As RadioButton
    Public WithEvents optJoint_1 As RadioButton
    Public WithEvents optJoint_2 As RadioButton
    Public WithEvents Frame1 As GroupBox
    Public WithEvents txtInput_0 As TextBox
    Public WithEvents txtInput_1 As TextBox
    Public WithEvents txtInput_2 As TextBox
    Public WithEvents txtInput_7 As TextBox
    Public WithEvents txtInput_8 As TextBox
    Public WithEvents txtInput_9 As TextBox
    Public WithEvents txtInput_13 As TextBox
    Public WithEvents txtInput_14 As TextBox
    Public WithEvents txtInput_3 As TextBox
    Public WithEvents Pic_geom As PictureBox
    Public WithEvents lblGammaZj As Label
    Public WithEvents _lblGeneral_3 As Label
    Public WithEvents lblCan_1 As Label
    Public WithEvents lblerror As Label
    Public WithEvents Label1 As Label
    Public WithEvents _lblGeneral_0 As Label
    Public WithEvents _lblGeneral_1 As Label
    Public WithEvents _lblGeneral_2 As Label
    Public WithEvents Label5 As Label
End Class
