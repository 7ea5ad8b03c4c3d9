Partial Class frmRunwayBeam_1
    Inherits System.Windows.Forms.Form

    Public WithEvents txt_SWL As TextBox
    Public WithEvents txt_trolley As TextBox
    Public WithEvents txt_span As TextBox
    Public WithEvents Command2 As Button
    Public WithEvents cmdUserSection As Button
    Public WithEvents lstSections As ListBox
    Public WithEvents List1 As ListBox
    Public WithEvents _lblLine_4 As Label
    Public WithEvents _lblLine_3 As Label
    Public WithEvents lblBeamWeight As Label
    Public WithEvents _lblGeneral_21 As Label
    Public WithEvents _lblGeneral_4 As Label
    Public WithEvents _lblGeneral_7 As Label
    Public WithEvents lbl_warning As Label
    Public WithEvents _lblGeneral_3 As Label
    Public WithEvents lbl_backspan As Label
    Public WithEvents _lblGeneral_2 As Label
    Public WithEvents _lblGeneral_1 As Label
    Public WithEvents _lblGeneral_0 As Label
    Public WithEvents lbl_span As Label
    Public WithEvents _lblGeneral_8 As Label
    Public WithEvents _lblGeneral_5 As Label
    Public WithEvents lblsection As Label
    Public WithEvents _lblGeneral_9 As Label
    Public WithEvents _lblGeneral_6 As Label
End Class
