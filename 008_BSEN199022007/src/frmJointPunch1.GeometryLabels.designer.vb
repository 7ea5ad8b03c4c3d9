Partial Class frmJointPunch1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents _lblGeneral_5 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_6 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_7 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents _Label11_0 As System.Windows.Forms.Label
    Public WithEvents lblCan_0 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
#End Region
End Class
