Partial Class frmCodeCheckIn
    Inherits System.Windows.Forms.Form

    Public WithEvents cmd_code_check As System.Windows.Forms.Button
    Public WithEvents cmd_return As System.Windows.Forms.Button
    Public WithEvents lblGen_0 As System.Windows.Forms.Label
    Public WithEvents lblGen_9 As System.Windows.Forms.Label
    Public WithEvents lblGen_7 As System.Windows.Forms.Label
    Public WithEvents lblGen_4 As System.Windows.Forms.Label
    Public WithEvents lblGen_6 As System.Windows.Forms.Label
    Public WithEvents lblGen_5 As System.Windows.Forms.Label
    Public WithEvents lblGen_3 As System.Windows.Forms.Label
    Public WithEvents lbl_error As System.Windows.Forms.Label
End Class
