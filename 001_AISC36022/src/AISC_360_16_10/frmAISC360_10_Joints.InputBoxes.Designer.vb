Namespace AISC_360_16_10
Partial Class frmAISC360_10_joints
    Inherits System.Windows.Forms.Form

    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMessages As System.Windows.Forms.TextBox

    Public WithEvents fraInput As System.Windows.Forms.GroupBox
    Public WithEvents txtIn_37 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_38 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_27 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_28 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_01 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_02 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_03 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_14 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_15 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_21 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_25 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_31 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_11 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_12 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_13 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_22 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_23 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_24 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_04 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_32 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_33 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_34 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_35 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_06 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_16 As System.Windows.Forms.TextBox
End Class
End Namespace
