Imports Xunit
Imports StiffenedPlateC201

Namespace StiffenedPlate

    ''' <summary>
    ''' frmC201 as the start shows it (the default instance: the section properties form reads it),
    ''' with a panel of HP 200x10 bulb flats at 600 mm on a 3 m span under axial stress and pressure.
    ''' </summary>
    Public Class StiffenedPlateTests

        Private Shared Function Start() As frmC201
            Environment.CurrentDirectory = BinDir
            ' a fresh form for every test
            StiffenedPlateC201.My.MyProject.Forms.frmC201 = Nothing
            Dim f = StiffenedPlateC201.My.MyProject.Forms.frmC201
            f.Show()
            Pump()
            Return f
        End Function

        Private Shared Sub Panel(f As frmC201, t As String)
            f.lstSections.SelectedIndex = f.lstSections.Items.IndexOf("HP 200x10")
            f.txtPlateThickness.Text = t
            f.txtBFcentres.Text = "600"
            f.txtPlateFy.Text = "355"
            f.txtBF_Fy.Text = "355"
            f.txtSpan.Text = "3000"
            f.txtLgirder.Text = "6000"
            f.txt_Lt.Text = "1200"
            f.txt_Lk.Text = "3000"
            f.txtSigmax.Text = "100"
            f.txt_pSd.Text = "50"
        End Sub

        Private Shared Function Ratios(f As frmC201) As Double()
            Return {f.lblCodeOut1, f.lblCodeOut2, f.lblCodeOut3, f.lblCodeOut4, f.lblCodeOut5, f.lblCodeOut6, f.lblCodeOut7, f.lblCodeOut8} _
                .Where(Function(l) l.Text.Trim <> "").Select(Function(l) Double.Parse(l.Text, Globalization.CultureInfo.InvariantCulture)).ToArray()
        End Function

        Private Shared Function CodeData() As StiffenedPlateC201.frmCodeData
            Pump()
            Return Application.OpenForms.OfType(Of StiffenedPlateC201.frmCodeData)().Last()
        End Function

        <Fact>
        Public Sub ThinPlateFailsThickPlatePasses()
            Dim f = Start()
            Try
                Panel(f, "14")
                Dim thick = Ratios(f)
                Assert.Equal(6, thick.Length)                   ' simply supported: 7.59, 7.60 and the four common checks
                Assert.True(thick.Max() <= 1, String.Join(" ", thick))
                Assert.False(f.lblPassFail1.Text = "X")

                f.txtPlateThickness.Text = "5"
                Dim thin = Ratios(f)
                Assert.True(thin.Max() > 1, String.Join(" ", thin))
                Assert.Contains(f.Controls.Find("lblPassFail1", True).Concat(f.Controls.Find("lblPassFail2", True)), Function(c) c.Text = "X")
                ' the effective plate width (7.3) is shown: 0.525 (600/5) sqrt(355/210000) = 2.590, Cxs = (2.590 - 0.22) / 2.590^2 = 0.3533, Se = 212
                Assert.Equal("212", f.lblProp2.Text)
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub MissingInputIsReported()
            Dim f = Start()
            Try
                Panel(f, "14")
                f.txtSpan.Text = ""
                Assert.True(f.lblError.Visible)
                Assert.Contains("span", f.lblError.Text)
                Assert.Empty(Ratios(f))
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub AngleStiffenersAndSectionProperties()
            Dim f = Start()
            Try
                f.cboSections.SelectedIndex = f.cboSections.Items.IndexOf("Angles-British")
                Pump()
                Assert.True(f.lstSections.Items.Count > 0)
                Panel(f, "14")
                f.lstSections.SelectedIndex = 0
                Assert.Equal(f.lstSections.Items(0).ToString, f.lblProp1.Text)
                Assert.Equal(6, Ratios(f).Length)

                f.cmdViewSectionProps.PerformClick()
                Pump()
                Dim props = Application.OpenForms.OfType(Of frmSectionProperties)().Single()
                Assert.NotNull(props.picSection.Image)
                props.Close()
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub CalculationDetailsAndHelp()
            Dim f = Start()
            Try
                Panel(f, "14")
                f.cmdViewCalcs.PerformClick()
                Dim calcs = CodeData()
                Assert.Contains("7.3 Effective plate width", calcs.txtData.Text)
                Assert.Contains("7.7 Interaction formulae", calcs.txtData.Text)
                calcs.Close()
                f.cmdHelp_Lt.PerformClick()
                Dim help = CodeData()
                Assert.Contains("Lt", help.txtData.Text)
                help.Close()
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub BeamAnalysisOfTheGirderOpens()
            Dim f = Start()
            Try
                f.cmdBeamAnalysis.PerformClick()
                Pump()
                Dim b = Application.OpenForms.OfType(Of frmSpanAnalysis)().Single()
                Assert.False(b.fraUnits.Visible)
                b.Close()
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub OptionsChangeTheCheck()
            Dim f = Start()
            Try
                Panel(f, "14")
                Dim simple = f.lblCC1.Text
                f.optCont.Checked = True
                Assert.NotEqual(simple, f.lblCC1.Text)          ' continuous: 7.50 - 7.53
                Assert.StartsWith("7.7.1", f.lblCC1.Text)
                Assert.True(f.txtM1.Enabled)

                ' user defined loads: a large M2 makes the stiffener fail, clearing them restores the check
                Dim before = Ratios(f).Max()
                f.txtM2.Text = "500"
                Assert.True(f.lblWarning.Visible)
                Assert.True(Ratios(f).Max() > 1)
                f.cmdClearDefinedLoads.PerformClick()
                Assert.Equal(before, Ratios(f).Max())

                ' a smaller user effective width lowers the capacity
                f.chkUserBe.Checked = True
                f.txtUserSe.Text = "100"
                Assert.Equal("100", f.lblProp2.Text)
                Assert.True(Ratios(f).Max() > before)
            Finally
                f.Close()
            End Try
        End Sub

        Private Shared Function CalcValue(report As String, pattern As String) As Double
            Dim m = Text.RegularExpressions.Regex.Match(report, pattern & "\s*=\s*(-?[0-9.]+)")
            Assert.True(m.Success, pattern)
            Return Double.Parse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)
        End Function

        <Fact>
        Public Sub TorsionAndBothLoadCasesUseTheirOwnInputs()
            Dim f = Start()
            Try
                ' a weaker plate than stiffener: lambda.T (7.30) = sqrt(fy / fET) with the stiffener's fy
                Panel(f, "14")
                f.txtPlateFy.Text = "235"
                f.cmdViewCalcs.PerformClick()
                Dim calcs = CodeData()
                Dim fET = CalcValue(calcs.txtData.Text, "f\.ET \(7\.32\)")
                Assert.InRange(CalcValue(calcs.txtData.Text, "\(7\.30\)") - Math.Sqrt(355 / fET), -0.002, 0.002)
                calcs.Close()

                ' transverse compression gives p0 larger than a small suction pSd: q.Sd1 takes both
                ' in the direction of pSd, q.Sd2 takes them opposed
                f.txtSigmaY1.Text = "100"
                f.txtSigmaY2.Text = "100"
                f.txt_pSd.Text = "-1"
                f.cmdViewCalcs.PerformClick()
                calcs = CodeData()
                Dim p0 = CalcValue(calcs.txtData.Text, "p0 \(7\.9,10\)")
                Assert.True(p0 > 0.001, p0.ToString())
                Assert.InRange(CalcValue(calcs.txtData.Text, "q\.Sd1 ") - (-0.001 - p0) * 600, -0.1, 0.1)
                Assert.InRange(CalcValue(calcs.txtData.Text, "q\.Sd2 ") - (-0.001 + p0) * 600, -0.1, 0.1)
                calcs.Close()
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub ShearOnlyPanelReportsTheEquationsItShows()
            Dim f = Start()
            Try
                ' no axial stress and no pressure: M2 = N.Sd z* = 0, stiffener side, 7.61 and 7.62 shown
                Panel(f, "14")
                f.txtSigmax.Text = "0"
                f.txt_pSd.Text = "0"
                f.txt_tauxy.Text = "10"
                Assert.Equal("7.7.2 (7.61) =", f.lblCC1.Text)
                f.cmdViewCalcs.PerformClick()
                Dim calcs = CodeData()
                Assert.Equal(Double.Parse(f.lblCodeOut1.Text, Globalization.CultureInfo.InvariantCulture),
                             CalcValue(calcs.txtData.Text, " \(7\.61\) = [^\r\n]*"), 2)
                Assert.DoesNotContain("(7.63)", calcs.txtData.Text)
                calcs.Close()
            Finally
                f.Close()
            End Try
        End Sub

    End Class
End Namespace
