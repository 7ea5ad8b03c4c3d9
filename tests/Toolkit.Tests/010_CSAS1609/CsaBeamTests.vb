Imports Xunit
Imports CSA_S16_09

Namespace CsaS1609

    ''' <summary>
    ''' The beam analyses opened from the main form, loaded as a user would, and their results
    ''' sent back to the member check.
    ''' </summary>
    Public Class CsaBeamTests

        Private Shared Sub ClickPicture(p As Control)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p, {EventArgs.Empty})
        End Sub

        ''' <summary>
        ''' Simply supported 6 m span under 10 kN/m: midspan moment wL²/8 = 45 kNm, end shear 30 kN.
        ''' </summary>
        <Fact>
        Public Sub SingleSpanMomentGoesToTheCheck()
            Dim main = CsaMemberTests.Start()
            Try
                CsaMemberTests.SelectSection(main, "W8X31")
                main.cmd_calc_loads.PerformClick()
                Pump()
                Dim b = Application.OpenForms.OfType(Of frmBeamAnalysisUnits)().Last()
                b.txt_span.Text = "6"
                ClickPicture(b.img_UDL)
                b.txt_load_w_1.Text = "10"
                b.txt_dist_l_0.Text = "0"
                b.txt_dist_l_1.Text = "6"
                b.cmd_add_load.PerformClick()
                Pump()
                b.hsc_cursor.Value = 251                  ' midspan of 501 points
                Pump()
                Assert.Equal("45.00", b.lbl_moment.Text)
                b.cmd_moment_x.PerformClick()
                Pump()
                Assert.Equal("45", main.txtInput_8.Text)
                b.Close()
            Finally
                main.Close()
            End Try
        End Sub
        ''' <summary>The continuous beam opens from "Multi" with the buttons that send results back.</summary>
        <Fact>
        Public Sub ContinuousBeamOpens()
            Dim main = CsaMemberTests.Start()
            Try
                main.cmdContinuousBeam.PerformClick()
                Pump()
                Dim s = Application.OpenForms.OfType(Of frmSpanAnalysis)().Last()
                Assert.True(s.Visible)
                Assert.True(s.cmdUseMomentValue.Visible)
                s.Close()
            Finally
                main.Close()
            End Try
        End Sub
    End Class
End Namespace
