Namespace AISC_360_16_10
Partial Class frmAISC360_16_joints
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMessages As TextBox
    Public WithEvents fraInput As System.Windows.Forms.GroupBox
    Public WithEvents txtIn_27 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_28 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_01 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_02 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_03 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_14 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_15 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_21 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_25 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_11 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_12 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_13 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_22 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_23 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_24 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_04 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_06 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_16 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_17 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_18 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_26 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_gap As System.Windows.Forms.TextBox
    Public WithEvents txtIn_olap As System.Windows.Forms.TextBox
    Public WithEvents lblGen_0 As System.Windows.Forms.Label
    Public WithEvents lblGen_1 As System.Windows.Forms.Label
    Public WithEvents lblGen_2 As System.Windows.Forms.Label
    Public WithEvents lblGen_3 As System.Windows.Forms.Label
    Public WithEvents lblGen_6 As System.Windows.Forms.Label
    Public WithEvents lblGen_7 As System.Windows.Forms.Label
#End Region
End Class
End Namespace
