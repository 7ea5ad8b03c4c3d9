Imports Xunit
Imports CSA_S16_09

Namespace CsaS1609

    ''' <summary>
    ''' "Get ω" (frmGetOmega): ω2 of CSA S16-09 13.6(a) from the moments along the unbraced length,
    ''' handed back to the member check.
    ''' </summary>
    Public Class CsaOmegaTests

        ''' <summary>
        ''' Moment rising linearly from 0 to 100: Ma = 25, Mb = 50, Mc = 75, so
        ''' ω2 = 400 / √(100² + 4·25² + 7·50² + 4·75²) = 400 / 229.1 = 1.75, which raises Mrx of a
        ''' laterally unsupported W8X31 (6 m).
        ''' </summary>
        <Fact>
        Public Sub Omega2FromQuarterPointMomentsRaisesMr()
            Dim f = CsaMemberTests.Start()
            Try
                CsaMemberTests.SelectSection(f, "W8X31")
                CsaMemberTests.Loads(f, "6000", "50", "10")
                Dim mrx1 = Val(f.lbl_Mx_dat.Text)

                f.cmdGetOmega.PerformClick()
                Pump()
                Dim g = CSA_S16_09.My.MyProject.Forms.frmGetOmega
                g.txtMmax.Text = "100"
                g.txtMa.Text = "25"
                g.txtMb.Text = "50"
                g.txtMc.Text = "75"
                g.cmdApply.PerformClick()
                Pump()

                Assert.Equal("1.75", f.txtInput_2.Text)
                Assert.True(Val(f.lbl_Mx_dat.Text) > mrx1)
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>
        ''' A uniform moment gives ω2 = 400 / √(16·100²) = 1.0; a quarter-point moment above Mmax
        ''' is refused and nothing is handed on.
        ''' </summary>
        <Fact>
        Public Sub UniformMomentGivesOneAndBadMomentsAreRefused()
            Dim f = CsaMemberTests.Start()
            Try
                f.cmdGetOmega.PerformClick()
                Pump()
                Dim g = CSA_S16_09.My.MyProject.Forms.frmGetOmega
                For Each t In {g.txtMmax, g.txtMa, g.txtMb, g.txtMc}
                    t.Text = "80"
                Next
                g.cmdCalculate.PerformClick()
                Assert.Equal("ω2 = 1.00", g.lblOmega2.Text)

                f.txtInput_2.Text = "1.30"
                g.txtMb.Text = "120"
                g.cmdApply.PerformClick()
                Pump()
                Assert.NotEqual("", g.lblError.Text)
                Assert.Equal("1.30", f.txtInput_2.Text)
                g.Close()
            Finally
                f.Close()
            End Try
        End Sub
    End Class
End Namespace
