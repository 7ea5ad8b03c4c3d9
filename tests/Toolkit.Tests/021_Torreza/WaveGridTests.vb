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
End Class
