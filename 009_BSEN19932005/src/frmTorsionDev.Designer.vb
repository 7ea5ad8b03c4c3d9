Partial Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    Public WithEvents lbl_lstErrors As System.Windows.Forms.Label
    Public WithEvents lbl_LstWarnings As System.Windows.Forms.Label
    Public WithEvents fraMessages As System.Windows.Forms.GroupBox
    Public WithEvents cmdViewSection As System.Windows.Forms.Button
    Public WithEvents cmdDisplaySectProps As System.Windows.Forms.Button
    Public WithEvents cboSectionFile As System.Windows.Forms.ComboBox
    Public WithEvents _lblLine_5 As System.Windows.Forms.Label
    Public WithEvents _lblLine_4 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_19 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents lblsection As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents lblGrade As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents lbl_Fy As System.Windows.Forms.Label
End Class
