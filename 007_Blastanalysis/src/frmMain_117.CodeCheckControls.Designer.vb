Partial Class frmMain_117
    Inherits System.Windows.Forms.Form

    Public WithEvents _lblBMD_6 As System.Windows.Forms.Label
    Public WithEvents fraBMD As System.Windows.Forms.GroupBox
    Public WithEvents cmdRunCodeCheck As System.Windows.Forms.Button
    Public WithEvents cmdViewCodeCheck As System.Windows.Forms.Button
    Public WithEvents lblPassFail_3 As System.Windows.Forms.Label
    Public WithEvents lblPassFail_2 As System.Windows.Forms.Label
    Public WithEvents lblPassFail_1 As System.Windows.Forms.Label
    Public WithEvents lblPassFail_0 As System.Windows.Forms.Label
    Public WithEvents lblCodeOut_3 As System.Windows.Forms.Label
    Public WithEvents lblCodeOut_2 As System.Windows.Forms.Label
    Public WithEvents lblCodeOut_1 As System.Windows.Forms.Label
    Public WithEvents lblCodeOut_0 As System.Windows.Forms.Label
    Public WithEvents lblCodeClause_0 As System.Windows.Forms.Label
    Public WithEvents lblCodeClause_1 As System.Windows.Forms.Label
    Public WithEvents lblCodeClause_2 As System.Windows.Forms.Label
    Public WithEvents lblCodeClause_3 As System.Windows.Forms.Label
    Public WithEvents fraCodeCheck As System.Windows.Forms.GroupBox
    Public WithEvents lbl5950In_12 As System.Windows.Forms.Label
    Public WithEvents _lblgeneral_5 As System.Windows.Forms.Label
    Public WithEvents lblCodeError As System.Windows.Forms.Label
    Public WithEvents lblCodeWarning As System.Windows.Forms.Label
    Public WithEvents lbl5950In_0 As System.Windows.Forms.Label
    Public WithEvents lbl5950In_1 As System.Windows.Forms.Label
    Public WithEvents lbl5950In_2 As System.Windows.Forms.Label
    Public WithEvents lbl5950In_3 As System.Windows.Forms.Label
    Public WithEvents lbl5950In_4 As System.Windows.Forms.Label
    Public WithEvents lbl5950In_5 As System.Windows.Forms.Label
    Public WithEvents lbl5950In_6 As System.Windows.Forms.Label
    Public WithEvents lbl5950In_7 As System.Windows.Forms.Label
    Public WithEvents lbl5950In_8 As System.Windows.Forms.Label
    Public WithEvents lbl5950In_9 As System.Windows.Forms.Label
    Public WithEvents lbl5950In_10 As System.Windows.Forms.Label
    Public WithEvents lbl5950In_11 As System.Windows.Forms.Label
    Public WithEvents lblWarningResponse As System.Windows.Forms.Label
    Public WithEvents fraBS5950 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTabBeamDesign_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents SSTabBeamDesign As System.Windows.Forms.TabControl
    Public WithEvents SSTabMain_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents SSTabMain As System.Windows.Forms.TabControl
End Class
