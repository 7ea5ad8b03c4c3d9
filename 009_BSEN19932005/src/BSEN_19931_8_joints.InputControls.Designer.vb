Partial Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents lblerror As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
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
    Public WithEvents txtIn_07 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_16 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_17 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_18 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_26 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_36 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_gap As System.Windows.Forms.TextBox
    Public WithEvents txtIn_olap As System.Windows.Forms.TextBox
    Public WithEvents lblGen_0 As System.Windows.Forms.Label
    Public WithEvents lblGen_1 As System.Windows.Forms.Label
    Public WithEvents lblGen_2 As System.Windows.Forms.Label
    Public WithEvents lblGen_3 As System.Windows.Forms.Label
End Class
