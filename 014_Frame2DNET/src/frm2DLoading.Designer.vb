Partial Friend Class frm2DLoading
    Inherits System.Windows.Forms.Form

    Public WithEvents cmdPlot As System.Windows.Forms.Button
    Public WithEvents _lblgeneral_1 As System.Windows.Forms.Label
    Public WithEvents _lblgeneral_0 As System.Windows.Forms.Label
    Public WithEvents lbl_error As System.Windows.Forms.Label
    Public WithEvents lbl_instructions_0 As System.Windows.Forms.Label
End Class
