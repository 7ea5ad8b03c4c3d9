Option Strict Off
Option Explicit On

''' <summary>
''' "Plot shear factors": the shear stress factors through the section of the current ring
''' (fv = radial shear x factor), drawn against the distance from the inner face and listed.
''' Shown modal.
''' </summary>
Public Class frmShearFactors
    Inherits System.Windows.Forms.Form

    Friend WithEvents picFactors As System.Windows.Forms.PictureBox
    Friend WithEvents txtFactors As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        picFactors = New PictureBox With {.Location = New Point(10, 10), .Size = New Size(300, 300), .BackColor = Color.White, .BorderStyle = BorderStyle.FixedSingle}
        txtFactors = New TextBox With {.Location = New Point(320, 10), .Size = New Size(260, 300), .Multiline = True, .ScrollBars = ScrollBars.Vertical, .ReadOnly = True, .Font = New Font("Courier New", 8.25!)}
        cmdOK = New Button With {.Location = New Point(490, 320), .Size = New Size(90, 26), .Text = "OK", .DialogResult = DialogResult.OK}
        Me.Controls.Add(picFactors)
        Me.Controls.Add(txtFactors)
        Me.Controls.Add(cmdOK)
        Me.AcceptButton = cmdOK
        Me.ClientSize = New Size(590, 355)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.Text = "Shear stress factors"
    End Sub

    Private Sub frmShearFactors_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim f(,) As Double = gcRing.StressFactorsAll
        Dim i As Integer
        Dim s As String = "Dist (mm)   factor (1/mm2)" & vbCrLf

        If f Is Nothing Then Exit Sub

        Dim dmax As Double = 0, fmax As Double = 0
        For i = 1 To UBound(f, 1)
            s = s & Format(f(i, 1), "0.0").PadLeft(8) & "    " & Format(f(i, 2), "0.000E+00") & vbCrLf
            dmax = Math.Max(dmax, f(i, 1))
            fmax = Math.Max(fmax, Math.Abs(f(i, 2)))
        Next i
        txtFactors.Text = s

        Dim bmp As New Bitmap(picFactors.Width, picFactors.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        If dmax > 0 And fmax > 0 Then
            ' distance from the inner face upwards, factor to the right
            Dim x0 As Single = 20, y0 As Single = picFactors.Height - 20
            Dim sx As Single = CSng((picFactors.Width - 40) / fmax)
            Dim sy As Single = CSng((picFactors.Height - 40) / dmax)
            g.DrawLine(Pens.Black, x0, y0, x0, 20)
            Dim pts As New List(Of PointF)
            For i = 1 To UBound(f, 1)
                pts.Add(New PointF(x0 + CSng(Math.Abs(f(i, 2))) * sx, y0 - CSng(f(i, 1)) * sy))
            Next i
            If pts.Count > 1 Then g.DrawLines(Pens.Blue, pts.ToArray)
        End If
        g.Dispose()
        picFactors.Image = bmp

    End Sub

End Class
