Imports Xunit

''' <summary>
''' The sections, factor screens, hydrostatic data, beam analyses and web check of
''' BS_EN_19902_2007, each reached from the main form as a user reaches it.
''' </summary>
<Collection("BS EN programs")>
Public Class ToolFormsTests19902

    Friend Shared Sub ClickPicture(p As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p, {EventArgs.Empty})
    End Sub

    Friend Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    <Fact>
    Public Sub ShapeFilterGradeAndSectionPlot()
        Dim f = MemberCheckTests19902.OpenMain()
        f.cmdShape_CHS.PerformClick()
        Ui.Pump()
        Assert.True(f.lstSections.Items.Count > 0)
        Assert.True(f.lstSections.Items.Cast(Of Object)().All(Function(i) i.ToString().StartsWith("CHS")))
        f.cmdShape_All.PerformClick()
        Ui.Pump()
        Assert.Contains("UB 203x133x25", f.lstSections.Items.Cast(Of Object)().Select(Function(i) i.ToString()))

        f.lstSections.SelectedItem = "UB 203x133x25"
        f.lstSteelGrade.SelectedItem = "S 355"
        Ui.Pump()
        Assert.Equal("S 355", f.lblGrade.Text)
        Assert.Equal(355.0, CDbl(f.CodeCheckObject.YieldStress))

        f.cmdViewSection.PerformClick()
        Ui.Pump()
        Dim plot = Opened(Of BS_EN_19902_2007.frmPlotSection)()
        Assert.NotNull(plot)
        Assert.Equal("UB 203x133x25", plot.Text.Trim())
        plot.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub CodeFactorScreensOpen()
        Dim f = MemberCheckTests19902.OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        Ui.Pump()
        Dim shown = Ui.Dismissing(Sub() f.cmdBetaFactors.PerformClick())
        Assert.Contains(shown.Texts, Function(t) t.StartsWith("Cm factors"))
        shown = Ui.Dismissing(Sub() f.mnuSettings.PerformClick())
        Assert.Contains(shown.Texts, Function(t) t.StartsWith("Settings"))
        Ui.Dismissing(Sub() f.cmdCalcCm.PerformClick())

        f.cmdSN003.PerformClick()
        f.mnuResistanceFactors.PerformClick()
        Ui.Pump()
        Assert.NotNull(Opened(Of BS_EN_19902_2007.frmC1C2)())
        Dim gammas = Opened(Of BS_EN_19902_2007.frm19902_Resistance_gammas)()
        Assert.Equal("Resistance factors", gammas.Text)
        gammas.Close()
        Opened(Of BS_EN_19902_2007.frmC1C2)().Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub HydroDataAndWebCheckFollowTheShape()
        Dim f = MemberCheckTests19902.OpenMain()
        f.lstSections.SelectedItem = "CHS 219.1x8.0"
        Ui.Pump()
        Assert.True(f.cmdHydroData.Enabled)
        Dim shown = Ui.Dismissing(Sub() f.cmdHydroData.PerformClick())
        Assert.Contains(shown.Texts, Function(t) t.StartsWith("Hydrostatic data"))
        shown = Ui.Dismissing(Sub() f.mnuWebTransverse.PerformClick())
        Assert.Contains(shown.Texts, Function(t) t.Contains("Web check is not applicable"))

        f.lstSections.SelectedItem = "UB 203x133x25"
        Ui.Pump()
        Assert.False(f.cmdHydroData.Enabled)
        f.mnuWebTransverse.PerformClick()
        Ui.Pump()
        Dim web = Opened(Of BS_EN_19902_2007.frmShear1993_1_5)()
        Assert.NotNull(web)
        web.Close()
        f.Close()
    End Sub

    ''' <summary>Simply supported 6 m span, 10 kN/m over the whole span: M = wL²/8 = 45 kNm.</summary>
    <Fact>
    Public Sub SingleSpanBeamAnalysisGivesWL2Over8()
        Dim f = MemberCheckTests19902.OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        Ui.Pump()
        f.cmdBeamAnalysis.PerformClick()
        Ui.Pump()
        Dim b = Opened(Of BS_EN_19902_2007.frmBeamAnalysisUnits)()
        b.txt_span.Text = "6"
        ClickPicture(b.img_UDL)
        b.txt_load_w_1.Text = "10"
        b.txt_dist_l_0.Text = "0"
        b.txt_dist_l_1.Text = "6"
        b.cmd_add_load.PerformClick()
        Ui.Pump()
        Assert.Equal("", b.lbl_error.Text.Trim())
        Assert.Equal("45.00", b.lbl_max_moment.Text)

        f.cmdContinuousBeam.PerformClick()
        Ui.Pump()
        Dim span = Opened(Of BS_EN_19902_2007.frmSpanAnalysis)()
        Assert.True(span.cmdUseMomentValue.Visible)
        span.Close()
        b.Close()
        f.Close()
    End Sub

End Class
