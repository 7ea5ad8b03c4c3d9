Namespace AISC_360_16_10
Partial Class frmAISC360_10_joints
    Inherits System.Windows.Forms.Form

End Class
End Namespace
