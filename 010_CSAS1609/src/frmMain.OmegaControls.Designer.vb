Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents fraInPlaneMoment As System.Windows.Forms.GroupBox
    Public WithEvents lblLine4 As System.Windows.Forms.Label
    Public WithEvents lbl_w2 As System.Windows.Forms.Label
    Public WithEvents lblLine2 As System.Windows.Forms.Label
    Public WithEvents lblLine1 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_3 As System.Windows.Forms.Label
    Public WithEvents lbl_w1x As System.Windows.Forms.Label
    Public WithEvents lbl_w1y As System.Windows.Forms.Label
    Public WithEvents lblGeneral_11 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
End Class
