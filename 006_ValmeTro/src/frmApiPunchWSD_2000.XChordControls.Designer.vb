Partial Class frmApiPunchWSD_2000
    Inherits System.Windows.Forms.Form

    Public WithEvents Lbl_q_5 As System.Windows.Forms.Label
    Public WithEvents lbl_sym_0 As System.Windows.Forms.Label
    Public WithEvents lbl_sym_1 As System.Windows.Forms.Label
    Public WithEvents lbl_sym_2 As System.Windows.Forms.Label
    Public WithEvents lbl_ir_0 As System.Windows.Forms.Label
    Public WithEvents lbl_ir_1 As System.Windows.Forms.Label
    Public WithEvents lbl_ir_2 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents cmd_X_chords As System.Windows.Forms.Button
    Public WithEvents lblmQuax As System.Windows.Forms.Label
    Public WithEvents lblPrintingFromXchord As System.Windows.Forms.Label
    Public WithEvents lblerror As System.Windows.Forms.Label
End Class
