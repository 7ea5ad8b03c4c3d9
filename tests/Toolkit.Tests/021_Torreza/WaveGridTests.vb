Imports Xunit
Imports Torreza

''' <summary>Wave-grid kinematics (frmWgInput in its MDI parent): grid, text and vectors for a wave.</summary>
Public Class WaveGridTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        FormReset.DisposeDefaultForms(Torreza.My.MyProject.Forms)
    End Sub

    <Fact>
    Public Sub GridKinematicsAreListedAndDrawn()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim w = Torreza.My.MyProject.Forms.frmWgInput
        w.Show()
        Ui.Pump()
        w.txtWaveHeight.Text = "3" : w.txtWavePeriod.Text = "8" : w.txtStillWaterDepth.Text = "8"
        w.txtWaveKinematicFactor.Text = "1"
        w.txtGridSpacingU.Text = "5" : w.txtGridSpacingV.Text = "2"
        w.txtGridPointsU.Text = "5" : w.txtGridPointsV.Text = "4"
        w.txtGridOrigin_U.Text = "0" : w.txtGridOrigin_V.Text = "0"
        w.optCurrentNotApply.Checked = True
        Dim a = Ui.Dismissing(Sub() w.cmdWaveGridView.PerformClick())
        Assert.Equal("", w.lbl_error.Text)
        Dim t = Torreza.My.MyProject.Forms.frmWgText
        Assert.True(t.Visible)
        Dim text = String.Join(vbLf, t.listText.Items.Cast(Of Object)().Select(Function(o) o.ToString()))
        Assert.Contains("Stokes", text)
        Assert.True(Torreza.My.MyProject.Forms.frmGridDisplay.Visible)
        Assert.True(Torreza.My.MyProject.Forms.frmMDIParentGrid.Visible)
    End Sub

    <Fact>
    Public Sub CurrentProfileWithNoSurfaceCurrentStaysInThePicture()
        ' 0 m/s at the surface, 1 m/s from mid-depth down to the seabed: the bars point right, so
        ' the profile's lower part (blue, from mid-depth to the seabed) must be inside the picture.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim w = Torreza.My.MyProject.Forms.frmWgInput
        w.Show()
        Ui.Pump()
        w.txtStillWaterDepth.Text = "8"
        Ui.Reveal(w.grdWGCurrent)
        w.grdWGCurrent.Rows.Add("1.0", "0")
        w.grdWGCurrent.Rows.Add("0.5", "1")
        w.grdWGCurrent.Rows.Add("0.0", "1")
        Ui.Dismissing(Sub() w.cmdWGCurrentApply.PerformClick())
        Assert.Equal("", w.lbl_error.Text)
        Dim pic = CType(w.picWGplotCurrent.Image, Bitmap)
        Dim blue = 0
        ' Mid-depth is drawn at half the picture's height, the seabed at 90% of it.
        For y = CInt(0.55 * pic.Height) To CInt(0.85 * pic.Height)
            For x = 0 To pic.Width - 1
                If pic.GetPixel(x, y).ToArgb() = Color.Blue.ToArgb() Then blue += 1
            Next
        Next
        Assert.True(blue > 0, "no profile below mid-depth")
    End Sub
End Class
