Imports Xunit

''' <summary>
''' The crane runway beam check of HoistBSEN1993_6 (frmMain), driven through its own controls.
''' </summary>
Public Class RunwayBeamTests

    ''' <summary>Opens the main form as the start does and fills a simple span case.</summary>
    Friend Shared Function OpenWith(section As String, swl As String) As HoistBSEN1993_6.frmMain
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim f As New HoistBSEN1993_6.frmMain
        f.Show()
        Ui.Pump()
        f.lstSections.SelectedItem = section
        f.optSpanSimple.Checked = True
        f.txtSpan1.Text = "6000"
        f.txtTrolleyWeight.Text = "5"
        f.txtSWL.Text = swl
        f.txtHoistVelocity.Text = "0.1"
        f.cboHoistClass.SelectedIndex = 1
        f.txtWheelCentres.Text = "0"
        f.txtWheelDistance.Text = "20"
        f.txtEndStopDistance.Text = "300"
        f.txtFy.Text = "355"
        Ui.Pump()
        Return f
    End Function

    <Fact>
    Public Sub LightBeamUnderHeavyHoistFailsAndHeavyBeamPasses()
        Dim f = OpenWith("UB 203x133x25", "100")
        ' Fz.Ed = 1.35 x 5 + 1.35 x phi2 x 100 with phi2 = 1.10 + 0.34 x 0.1 (HC2) = 159.84 kN
        Assert.Equal("159.84", f.lblResults2.Text)
        ' SLS deflection about FL/48EI = 105e3 x 6000^3 / (48 x 210000 x 23.4e6) = 96 mm > L/500
        Assert.InRange(Val(f.lblResults8.Text), 90.0, 105.0)
        Assert.Contains("L/500", f.lblError.Text)
        Assert.Equal("X", f.lblPassFail_span_A_1.Text)
        Assert.Equal(Color.Red, f.lblPassFail_7_5_1.BackColor)

        f.lstSections.SelectedItem = "UB 533x210x92"
        f.txtSWL.Text = "20"
        Ui.Pump()
        Assert.Equal(Color.Lime, f.lblPassFail_span_A_1.BackColor)
        Assert.Equal(Color.Lime, f.lblPassFail_7_5_1.BackColor)
        Assert.Equal(Color.Lime, f.lblPassFail_span_6_7.BackColor)
        Assert.True(Val(f.lblIR10.Text) < 1.0)
        Assert.NotNull(f.picBeam.Image)
        f.Close()
    End Sub

    <Fact>
    Public Sub CantileverNeedsItsSecondSpan()
        Dim f = OpenWith("UB 457x191x67", "20")
        f.optSpanCantilever.Checked = True
        Ui.Pump()
        Assert.True(f.txtSpan2.Visible)
        Assert.Equal("Cantilever span (2) is Zero", f.lblError.Text)
        f.txtSpan2.Text = "1000"
        Ui.Pump()
        Assert.True(f.lblIR14.Visible)
        Assert.NotEqual("", f.lblResults10.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub SectionDatabasesAndUserSection()
        Dim f = OpenWith("UB 457x191x67", "20")
        Assert.StartsWith("UB 457x191x67   b = 189.9   tf = 12.7   tw = 8.5", f.lblSection.Text)
        f.Combo_sect.SelectedItem = "European"
        Ui.Pump()
        Assert.Contains("IPE 300", f.lstSections.Items.Cast(Of String)())
        Assert.DoesNotContain("UPN 200", f.lstSections.Items.Cast(Of String)())
        f.lstSections.SelectedItem = "IPE 300"
        Ui.Pump()
        Assert.StartsWith("IPE 300   b = 150", f.lblSection.Text)
        Dim irIpe = Val(f.lblIR10.Text)

        ' A user section: a welded 600 x 300 girder is much stiffer than the IPE 300.
        f.cmdUserSection.PerformClick()
        Ui.Pump()
        Dim u = Application.OpenForms.OfType(Of HoistBSEN1993_6.frmUserSection)().Single()
        u.cboPreviousSections.Text = "Girder 600x300"
        u.txtIn_1.Text = "600"
        u.txtIn_2.Text = "300"
        u.txtIn_3.Text = "20"
        u.txtIn_4.Text = "12"
        u.cmdFinished_1.PerformClick()
        Ui.Pump()
        Assert.True(Val(f.lblIR10.Text) < irIpe)
        Assert.StartsWith("Girder 600x300", f.lblSection.Text)
        Assert.Equal(Color.Lime, f.lblPassFail_span_A_1.BackColor)
        u.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub CalculationDetailsAndDefinitions()
        Dim f = OpenWith("UB 305x165x40", "20")
        f.cmdViewCalcDetails.PerformClick()
        Ui.Pump()
        Dim d = Application.OpenForms.OfType(Of HoistBSEN1993_6.frmCodeData)().Single()
        Assert.Contains("Wheel loading", d.txtData.Text)
        Assert.Contains("Section = UB 305x165x40", d.txtData.Text)
        d.Close()
        f.cmdDefinitions.PerformClick()
        Ui.Pump()
        Dim defs = Application.OpenForms.OfType(Of HoistBSEN1993_6.frmDefinitions)().Single()
        Assert.Contains("Xw", defs.txtDefinitions.Text)
        f.mnuExit.PerformClick()
        Ui.Pump()
        Assert.Empty(Application.OpenForms.OfType(Of HoistBSEN1993_6.frmDefinitions)())
    End Sub

    <Fact>
    Public Sub SavedInputOpensAgainToTheSameCheck()
        Dim file = Ui.FileIn("runway_test.dat")
        Dim f = OpenWith("UB 356x171x51", "30")
        Dim ir = f.lblIR10.Text
        Ui.WithFile(f.dlgSave, file, Sub() f.mnuSave.PerformClick())
        Assert.True(IO.File.Exists(file))
        f.Close()

        Dim g = OpenWith("UB 203x133x25", "5")
        Ui.WithFile(g.dlgOpen, file, Sub() g.mnuOpen.PerformClick())
        Ui.Pump()
        Assert.Equal("30", g.txtSWL.Text)
        Assert.Equal("6000", g.txtSpan1.Text)
        Assert.Equal(ir, g.lblIR10.Text)
        Assert.StartsWith("UB 356x171x51", g.lblSection.Text)
        Assert.True(g.mnuFileM.DropDownItems.Cast(Of ToolStripItem)().Any(Function(i) i.Text.Contains("runway_test.dat")))
        g.Close()
    End Sub

    ''' <summary>A job on a section typed in by the user opens again under its name, with no error.</summary>
    <Fact>
    Public Sub UserSectionJobOpensAgainUnderItsName()
        Dim file = Ui.FileIn("runway_user.dat")
        Dim f = OpenWith("UB 356x171x51", "30")
        f.cmdUserSection.PerformClick()
        Ui.Pump()
        Dim u = Application.OpenForms.OfType(Of HoistBSEN1993_6.frmUserSection)().Single()
        u.cboPreviousSections.Text = "Girder 600x300"
        u.txtIn_1.Text = "600"
        u.txtIn_2.Text = "300"
        u.txtIn_3.Text = "20"
        u.txtIn_4.Text = "12"
        u.cmdFinished_1.PerformClick()
        Ui.Pump()
        Ui.WithFile(f.dlgSave, file, Sub() f.mnuSave.PerformClick())
        u.Close()
        f.Close()

        Dim g = OpenWith("UB 203x133x25", "5")
        Dim opened = Ui.WithFile(g.dlgOpen, file, Sub() g.mnuOpen.PerformClick())
        Assert.DoesNotContain(opened.Texts, Function(t) t.StartsWith("ERROR"))
        Assert.StartsWith("Girder 600x300   b = 300", g.lblSection.Text)
        g.Close()
    End Sub

    ''' <summary>
    ''' Table 6.2 (c), flange end not supported, wheel pair 2000 apart, xe = 50: the end length
    ''' 2(m+n)(xe/m + sqrt(1+(xe/m)^2)) is capped at 2 sqrt2 (m+n) + xe once xw >= 2 sqrt2 (m+n) + xe.
    ''' A cantilever 2000 beyond a 6000 span: tip deflection P a^2 (L+a) / 3EI against mid-span
    ''' P L^3 / 48EI gives 16 a^2 (L+a) / L^3 = 2.370 for any section.
    ''' </summary>
    <Fact>
    Public Sub UnsupportedEndLengthAndCantileverTipDeflection()
        Dim f = OpenWith("UB 457x191x67", "20")
        f.txtWheelCentres.Text = "2000"
        f.txtEndStopDistance.Text = "50"
        Ui.Pump()
        f.cmdViewCalcDetails.PerformClick()
        Ui.Pump()
        Dim d = Application.OpenForms.OfType(Of HoistBSEN1993_6.frmCodeData)().Single()
        Dim m = Val(Text.RegularExpressions.Regex.Match(d.txtData.Text, "m= (\S+)").Groups(1).Value)
        Dim leff = Val(Text.RegularExpressions.Regex.Match(d.txtData.Text, "End unsupported \(tbl 6.2 \(c\)\) l_eff= (\S+)").Groups(1).Value)
        d.Close()
        Assert.True(m > 0)
        Assert.Equal(2 * Math.Sqrt(2) * (m + 20) + 50, leff, 1)

        f.txtWheelCentres.Text = "0"
        f.optSpanCantilever.Checked = True
        f.txtSpan2.Text = "2000"
        Ui.Pump()
        Assert.InRange(Val(f.lblResults10.Text) / Val(f.lblResults8.Text), 2.3, 2.45)
        f.Close()
    End Sub
End Class
