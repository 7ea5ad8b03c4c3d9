Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents lbl_Fy_set As System.Windows.Forms.Label
    Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
End Class
