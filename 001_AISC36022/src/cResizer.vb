''' <summary>
''' Keeps a form's layout in proportion: FindAllControls records the form's first client size and
''' each control's bounds (the form's controls and theirs, at every level), then
''' rescales them all whenever the form is resized.
''' </summary>
Public Class cResizer

    Private mForm As Control
    Private mFormSize As Size
    Private mControls As New Dictionary(Of Control, Rectangle)

    Public Sub FindAllControls(ByVal thisCtrl As Control)
        If mForm Is Nothing Then
            mForm = thisCtrl
            mFormSize = thisCtrl.ClientSize
            AddHandler thisCtrl.Resize, AddressOf ResizeAllControls
        End If
        For Each ctl As Control In thisCtrl.Controls
            mControls(ctl) = ctl.Bounds
            If ctl.Controls.Count > 0 Then FindAllControls(ctl)
        Next
    End Sub

    Private Sub ResizeAllControls(ByVal sender As Object, ByVal e As EventArgs)
        If mForm.ClientSize.Width = 0 OrElse mForm.ClientSize.Height = 0 Then Exit Sub 'minimised
        Dim fx As Double = mForm.ClientSize.Width / mFormSize.Width
        Dim fy As Double = mForm.ClientSize.Height / mFormSize.Height
        For Each kv As KeyValuePair(Of Control, Rectangle) In mControls
            Dim r As Rectangle = kv.Value
            kv.Key.SetBounds(CInt(r.X * fx), CInt(r.Y * fy), CInt(r.Width * fx), CInt(r.Height * fy))
        Next
    End Sub
End Class
