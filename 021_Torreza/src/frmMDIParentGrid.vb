Option Strict Off
Option Explicit On

''' <summary>
''' The MDI parent window of the wave-grid kinematics forms (frmWgInput, frmGridDisplay, frmWgText).
''' </summary>
Friend Class frmMDIParentGrid
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        Me.IsMdiContainer = True
        Me.Text = "Wave grid kinematics"
        Me.ClientSize = New System.Drawing.Size(1000, 750)
    End Sub

End Class
