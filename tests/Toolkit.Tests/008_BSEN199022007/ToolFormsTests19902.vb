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

    ''' <summary>
    ''' Simply supported 6 m span, 10 kN/m, shown with the negative moment convention: the
    ''' mid-span moment reads -wL²/8 = -45.00 kNm, and still does after the full report is printed
    ''' (the printer dialog accepted, the sheet header answered by its Print button).
    ''' </summary>
    <Fact>
    Public Sub NegativeMomentConventionKeptAfterPrinting()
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
        b.mnuBMplot_1.PerformClick()
        Ui.Pump()
        Dim mid = b.hsc_cursor.Value
        Assert.Equal("-45.00", b.lbl_moment.Text)
        Dim pressing As Boolean
        Ui.Dismissing(Function()
                          b.mnuFullPrint.PerformClick()
                          Return Nothing
                      End Function, answerFor:=Function(x)
                                                   Dim sheet = TryCast(x, BS_EN_19902_2007.frmCalcSheetData)
                                                   If sheet Is Nothing Then Return DialogResult.OK
                                                   If Not pressing Then
                                                       pressing = True
                                                       sheet.BeginInvoke(New Action(Sub()
                                                                                        If Not sheet.IsDisposed AndAlso sheet.Visible Then sheet.cmd_print.PerformClick()
                                                                                        pressing = False
                                                                                    End Sub))
                                                   End If
                                                   Return DialogResult.None
                                               End Function)
        Ui.Pump()
        b.hsc_cursor.Value = 1
        b.hsc_cursor.Value = mid
        Assert.Equal("-45.00", b.lbl_moment.Text)
        b.Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' EN 1993-1-1 Table B.3 through the Cm screen: UDL with ends -100/-100 and centre 50 gives
    ''' alpha_s = -0.5, 0.1 + 0.4 = 0.50; ends -20/-20 and centre 100 give alpha_h = -0.2,
    ''' 0.95 - 0.01 = 0.94; ends 0/0 and centre 80 give 0.95 (UDL) and 0.90 (point load); an
    ''' unloaded span with ends 100/50 gives 0.6 + 0.4 x 0.5 = 0.80.
    ''' </summary>
    <Fact>
    Public Sub CmScreenFollowsTableB3()
        Dim f = MemberCheckTests19902.OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        Ui.Pump()
        Dim cms As New List(Of String)
        Norsok004.NorsokMemberTests.Driving(Of BS_EN_19902_2007.frmCm_EC3_2005)(
            Sub() f.cmdBetaFactors.PerformClick(),
            Sub(d)
                Dim calc = Sub(e1 As String, ms As String, e2 As String)
                               d.txtMoments_0.Text = e1
                               d.txtMoments_1.Text = ms
                               d.txtMoments_2.Text = e2
                               d.cmdExit_1.PerformClick()
                               cms.Add(d.lblBeta.Text)
                           End Sub
                d.optLoaded_0.Checked = True
                d.optLoadType_0.Checked = True
                calc("-100", "50", "-100")
                calc("-20", "100", "-20")
                calc("0", "80", "0")
                d.optLoadType_1.Checked = True
                calc("0", "80", "0")
                d.optLoaded_1.Checked = True
                calc("100", "0", "50")
                d.cmdExit_0.PerformClick()
            End Sub)
        Assert.Equal({"Cm = 0.50", "Cm = 0.94", "Cm = 0.95", "Cm = 0.90", "Cm = 0.80"}, cms)
        f.Close()
    End Sub

    ''' <summary>
    ''' EN 1993-1-5 7.2 takes eta1 from the section's effective area and modulus: 30 kNm more in
    ''' the web check adds 0.8 x 30E6 / (275 x 230E3) = 0.38 (Wel.y of a UB 203x133x25 is about
    ''' 230 cm3, S 275).
    ''' </summary>
    <Fact>
    Public Sub WebCheck72FollowsTheMoment()
        Dim f = MemberCheckTests19902.OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        f.txtInput_7.Text = "50"
        f.txtInput_8.Text = "30"
        f.txtInput_10.Text = "20"
        Ui.Pump()
        f.mnuWebTransverse.PerformClick()
        Ui.Pump()
        Dim web = Opened(Of BS_EN_19902_2007.frmShear1993_1_5)()
        Ui.Reveal(web.cmd_6a)
        web.txtSbearing.Text = "100"
        web.txtMed.Text = "30"
        web.cmd_6a.PerformClick()
        Dim r1 = web.lblRes6.Text
        web.txtMed.Text = "60"
        web.cmd_6a.PerformClick()
        Dim r2 = web.lblRes6.Text
        Assert.Matches("^\d+\.\d\d$", r1)
        Assert.Matches("^\d+\.\d\d$", r2)
        Assert.InRange(Val(r2) - Val(r1), 0.36, 0.4)
        web.Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' EN 1993-1-5 5.1(2): once the no-stiffeners box is ticked again, a spacing typed while it was
    ''' clear no longer counts, so 5.1 gives the unstiffened limit (72 eps / eta) as before it.
    ''' </summary>
    <Fact>
    Public Sub WebCheck51IgnoresSpacingWhenNoStiffenersTicked()
        Dim f = MemberCheckTests19902.OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        Ui.Pump()
        f.mnuWebTransverse.PerformClick()
        Ui.Pump()
        Dim web = Opened(Of BS_EN_19902_2007.frmShear1993_1_5)()
        Ui.Reveal(web.cmd_5b)
        web.cmd_5b.PerformClick()
        Dim unstiffened = web.lblSection5_1.Text
        web.chkNoStiffeners.CheckState = CheckState.Unchecked
        web.txtAspacing.Text = "1000"
        web.chkNoStiffeners.CheckState = CheckState.Checked
        web.cmd_5b.PerformClick()
        Assert.StartsWith("5.1 (2). hw/t", unstiffened)
        Assert.Equal(unstiffened, web.lblSection5_1.Text)
        web.Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' The stored NAD eta reaches the checks: with eta = 1.2 the web check's 5.1 limit for an
    ''' unstiffened S 275 web is 72 / 1.2 x Sqrt(235 / 275) = 55.46.
    ''' </summary>
    <Fact>
    Public Sub StoredNetaReachesTheWebCheck()
        Dim kept = GetSetting("EC3_2005", "NAD", "Neta", "")
        SaveSetting("EC3_2005", "NAD", "Neta", "1.2")
        Try
            Dim f = MemberCheckTests19902.OpenMain()
            f.lstSections.SelectedItem = "UB 203x133x25"
            Ui.Pump()
            f.mnuWebTransverse.PerformClick()
            Ui.Pump()
            Dim web = Opened(Of BS_EN_19902_2007.frmShear1993_1_5)()
            Ui.Reveal(web.cmd_5b)
            web.cmd_5b.PerformClick()
            Assert.Contains("< 55.46.", web.lblSection5_1.Text)
            web.Close()
            f.Close()
        Finally
            If kept = "" Then DeleteSetting("EC3_2005", "NAD", "Neta") Else SaveSetting("EC3_2005", "NAD", "Neta", kept)
        End Try
    End Sub

    ''' <summary>
    ''' An unloaded span with ends 100/50 gives Cm = 0.80; once end 2 is changed to -100 (psi = -1,
    ''' Cm = 0.40 on the floor) Apply writes only the recalculated value to Cmy.
    ''' </summary>
    <Fact>
    Public Sub CmScreenAppliesOnlyARecalculatedCm()
        Dim f = MemberCheckTests19902.OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        Ui.Pump()
        Norsok004.NorsokMemberTests.Driving(Of BS_EN_19902_2007.frmCm_EC3_2005)(
            Sub() f.cmdBetaFactors.PerformClick(),
            Sub(d)
                d.optBeta_1.Checked = True
                d.optLoaded_1.Checked = True
                d.txtMoments_0.Text = "100"
                d.txtMoments_2.Text = "50"
                d.cmdExit_1.PerformClick()
                d.txtMoments_2.Text = "-100"
                d.cmdExit_2.PerformClick()
                d.cmdExit_1.PerformClick()
                d.cmdExit_2.PerformClick()
            End Sub)
        Dim cmy = f.txtInput_1.Text
        f.Close()
        Assert.Equal("0.4", cmy)
    End Sub

    Private Shared ReadOnly NadKeys As String() = {"GammaM0", "GammaM1", "GammaM5", "Neta", "aLT_a", "aLT_b", "aLT_c", "aLT_d"}

    ''' <summary>Runs job and then puts the stored NAD factors back as they were.</summary>
    Private Shared Sub KeepingNadSettings(job As Action)
        Dim kept = NadKeys.Select(Function(k) GetSetting("EC3_2005", "NAD", k, "")).ToArray()
        Try
            job()
        Finally
            For i = 0 To NadKeys.Length - 1
                If kept(i) = "" Then DeleteSetting("EC3_2005", "NAD", NadKeys(i)) Else SaveSetting("EC3_2005", "NAD", NadKeys(i), kept(i))
            Next
        End Try
    End Sub

    ''' <summary>
    ''' A curve b factor of 0 is refused; once the box is corrected to 0.36, Apply stores it.
    ''' </summary>
    <Fact>
    Public Sub NadSettingsApplyACorrectedCurveFactor()
        KeepingNadSettings(
            Sub()
                Dim f = MemberCheckTests19902.OpenMain()
                f.lstSections.SelectedItem = "UB 203x133x25"
                Ui.Pump()
                Dim refused As String = Nothing
                Norsok004.NorsokMemberTests.Driving(Of BS_EN_19902_2007.frmNADSettings)(
                    Sub() f.mnuSettings.PerformClick(),
                    Sub(d)
                        d.txtAlphaLT_b.Text = "0"
                        d.cmdApply.PerformClick()
                        refused = d.lblError.Text
                        d.txtAlphaLT_b.Text = "0.36"
                        d.cmdApply.PerformClick()
                        If d.Visible Then d.cmdCancel.PerformClick()
                    End Sub)
                f.Close()
                Assert.Equal("curve b factor must be > 0", refused)
                Assert.Equal("0.36", GetSetting("EC3_2005", "NAD", "aLT_b"))
            End Sub)
    End Sub

    ''' <summary>
    ''' On a machine whose decimal mark is a comma, the factors the program stores (the eta default
    ''' 1.2 at start, a gamma M0 of 1.15 applied in the NAD screen) show again as 1.2 and 1.15.
    ''' </summary>
    <Fact>
    Public Sub NadSettingsKeepTheirDecimalsInACommaLocale()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        KeepingNadSettings(
            Sub()
                Try
                    If GetSetting("EC3_2005", "NAD", "Neta", "") <> "" Then DeleteSetting("EC3_2005", "NAD", "Neta")
                    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                    Dim f = MemberCheckTests19902.OpenMain()
                    f.lstSections.SelectedItem = "UB 203x133x25"
                    Ui.Pump()
                    Dim shown As New List(Of Double)
                    For Each gammaM0 In {"1.15", Nothing}
                        Norsok004.NorsokMemberTests.Driving(Of BS_EN_19902_2007.frmNADSettings)(
                            Sub() f.mnuSettings.PerformClick(),
                            Sub(d)
                                shown.Add(Val(d.txtIn_3.Text))
                                shown.Add(Val(d.txtIn_0.Text))
                                If gammaM0 IsNot Nothing Then d.txtIn_0.Text = gammaM0
                                d.cmdApply.PerformClick()
                                If d.Visible Then d.cmdCancel.PerformClick()
                            End Sub)
                    Next
                    f.Close()
                    Assert.Equal({1.2, 1.15}, shown.Skip(2))
                    Assert.Equal(1.2, shown(0))
                Finally
                    Threading.Thread.CurrentThread.CurrentCulture = culture
                End Try
            End Sub)
    End Sub

End Class
