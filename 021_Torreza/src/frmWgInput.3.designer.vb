Partial Class frmWgInput
    Inherits System.Windows.Forms.Form
End Class
