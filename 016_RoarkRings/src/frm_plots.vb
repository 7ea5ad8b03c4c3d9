Option Strict Off
Option Explicit On

''' <summary>
''' "View results plots": the loading, bending moment, hoop load and radial shear round the ring,
''' and the way to the tables of moments, stresses and deflections.
''' </summary>
Public Class frm_plots
    Inherits System.Windows.Forms.Form

    Friend WithEvents picLoading As System.Windows.Forms.PictureBox
    Friend WithEvents picMoment As System.Windows.Forms.PictureBox
    Friend WithEvents picHoop As System.Windows.Forms.PictureBox
    Friend WithEvents picShear As System.Windows.Forms.PictureBox
    Friend WithEvents cmdMoments As System.Windows.Forms.Button
    Friend WithEvents cmdStresses As System.Windows.Forms.Button
    Friend WithEvents cmdDeflections As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Dim titles() As String = {"Loading (kN)", "Bending moment", "Hoop load", "Radial shear"}
        Dim pics(3) As PictureBox
        For i As Integer = 0 To 3
            pics(i) = New PictureBox With {.Location = New Point(10 + (i Mod 2) * 290, 30 + (i \ 2) * 310), .Size = New Size(280, 280), .BackColor = Color.White, .BorderStyle = BorderStyle.FixedSingle}
            Me.Controls.Add(New Label With {.Location = New Point(10 + (i Mod 2) * 290, 10 + (i \ 2) * 310), .Size = New Size(280, 18), .Text = titles(i)})
            Me.Controls.Add(pics(i))
        Next i
        picLoading = pics(0) : picMoment = pics(1) : picHoop = pics(2) : picShear = pics(3)
        cmdMoments = New Button With {.Location = New Point(10, 630), .Size = New Size(130, 26), .Text = "Moments"}
        cmdStresses = New Button With {.Location = New Point(150, 630), .Size = New Size(130, 26), .Text = "Stresses"}
        cmdDeflections = New Button With {.Location = New Point(290, 630), .Size = New Size(130, 26), .Text = "Deflections"}
        cmdDone = New Button With {.Location = New Point(480, 630), .Size = New Size(90, 26), .Text = "Done", .DialogResult = DialogResult.OK}
        Me.Controls.Add(cmdMoments)
        Me.Controls.Add(cmdStresses)
        Me.Controls.Add(cmdDeflections)
        Me.Controls.Add(cmdDone)
        Me.ClientSize = New Size(580, 665)
        Me.Text = "Results plots"
    End Sub

    Private Sub frm_plots_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        picLoading.Image = DrawCombinationBMP(picLoading.Width, picLoading.Height)
        ' the 2D ring also shows its supports and deflected shape
        If A_2D Then DrawDeflectedShape(picLoading)
        picMoment.Image = DrawBendingMomentBMP(picMoment.Width, picMoment.Height)
        picHoop.Image = DrawHoopLoadBMP(picHoop.Width, picHoop.Height)
        picShear.Image = DrawRadialShearBMP(picShear.Width, picShear.Height)
    End Sub

    Private Sub cmdMoments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMoments.Click
        frm_view_mom.Show()
        frm_view_mom.BringToFront()
    End Sub

    Private Sub cmdStresses_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStresses.Click
        frm_RingStresses.Show()
        frm_RingStresses.BringToFront()
    End Sub

    Private Sub cmdDeflections_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeflections.Click
        frm_deflections.Show()
        frm_deflections.BringToFront()
    End Sub

    Private Sub frm_plots_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        flag_plots = False
    End Sub

End Class
