Imports Xunit

''' <summary>
''' The EN 1993-1-1 member check of BS_EN_1993_2005 (frmMain) and the screens it opens.
''' </summary>
<Collection("BS EN programs")>
Public Class MemberCheckTests1993

    Friend Shared Function OpenMain() As BS_EN_1993_2005.frmMain
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ' The start's main form is the default instance: the run object writes its results there.
        Dim f = BS_EN_1993_2005.My.MyProject.Forms.frmMain
        f.Show()
        Ui.Pump()
        Return f
    End Function

    <Fact>
    Public Sub LightBeamFailsInBendingAndShearInputsReachTheCheck()
        Dim f = OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        f.txtInput_3.Text = "2000"
        f.txtInput_4.Text = "2000"
        f.txtInput_5.Text = "2000"
        f.txtInput_8.Text = "30"
        Ui.Pump()
        Dim labels = {f.lblPass_Fail_0, f.lblPass_Fail_1, f.lblPass_Fail_2, f.lblPass_Fail_3, f.lblPass_Fail_4}
        Assert.False(labels.Any(Function(l) l.Visible AndAlso l.BackColor = Color.Red))

        ' Mc,y,Rd of a UB 203x133x25 in S 275 is about 71 kNm.
        f.txtInput_8.Text = "100"
        Ui.Pump()
        Assert.True(labels.Any(Function(l) l.Visible AndAlso l.BackColor = Color.Red))

        ' Minor-axis moment (box 9) and shear (box 10) now reach the check: 250 kN of shear
        ' exceeds Vz,Rd (about 204 kN).
        f.txtInput_8.Text = "0"
        f.txtInput_10.Text = "250"
        Ui.Pump()
        Assert.True(labels.Any(Function(l) l.Visible AndAlso l.BackColor = Color.Red))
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
            Dim f = OpenMain()
            f.lstSections.SelectedItem = "UB 203x133x25"
            Ui.Pump()
            f.mnuWebTransverse.PerformClick()
            Ui.Pump()
            Dim web = Application.OpenForms.OfType(Of BS_EN_1993_2005.frmShear1993_1_5)().Last()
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
    ''' On a machine whose decimal mark is a comma, the start stores the default eta so that it
    ''' reads back as 1.2, not 1.
    ''' </summary>
    <Fact>
    Public Sub DefaultNetaIsStoredReadablyInACommaLocale()
        Dim kept = GetSetting("EC3_2005", "NAD", "Neta", "")
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        If kept <> "" Then DeleteSetting("EC3_2005", "NAD", "Neta")
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            OpenMain().Close()
            Assert.Equal(1.2, Val(GetSetting("EC3_2005", "NAD", "Neta", "")))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            If kept = "" Then DeleteSetting("EC3_2005", "NAD", "Neta") Else SaveSetting("EC3_2005", "NAD", "Neta", kept)
        End Try
    End Sub

    ''' <summary>
    ''' The partial factor gamma M5 set on the NAD settings screen is still there after the program
    ''' starts again: the settings screen shows the stored 1.25, not a 1.0 default.
    ''' </summary>
    <Fact>
    Public Sub StoredGammaM5SurvivesTheStart()
        Dim kept = GetSetting("EC3_2005", "NAD", "GammaM5", "")
        Dim keptJ = GetSetting("EC3_2005", "NAD", "GammaMj", "")
        SaveSetting("EC3_2005", "NAD", "GammaM5", "1.25")
        If keptJ <> "" Then DeleteSetting("EC3_2005", "NAD", "GammaMj")
        Try
            Dim f = OpenMain()
            Dim shown = ""
            Ui.Dismissing(Function()
                              f.mnuSettings.PerformClick()
                              Return Nothing
                          End Function, DialogResult.Cancel,
                          Function(dlg)
                              shown = CType(dlg, BS_EN_1993_2005.frmNADSettings).txtIn_2.Text
                              Return DialogResult.Cancel
                          End Function)
            Assert.Equal("1.25", shown)
            f.Close()
        Finally
            If kept = "" Then DeleteSetting("EC3_2005", "NAD", "GammaM5") Else SaveSetting("EC3_2005", "NAD", "GammaM5", kept)
            If keptJ <> "" Then SaveSetting("EC3_2005", "NAD", "GammaMj", keptJ)
        End Try
    End Sub

    ''' <summary>
    ''' A negative Vz.Ed reduces Mc,y,Rd as its magnitude does (6.2.8): a UB 203x133x25 in S 275 has
    ''' Vpl,z about 204 kN, so 150 kN takes rho = 0.22, and My.Ed = 40 kNm gives the same (6.12)
    ''' ratio, about 0.72, for either sign.
    ''' </summary>
    <Fact>
    Public Sub NegativeShearReducesTheMomentResistanceAsItsMagnitudeDoes()
        Dim f = OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        f.txtInput_3.Text = "0"
        f.txtInput_4.Text = "2000"
        f.txtInput_5.Text = "2000"
        f.txtInput_7.Text = "0"
        f.txtInput_9.Text = "0"
        f.txtInput_8.Text = "40"
        f.txtInput_10.Text = "150"
        Ui.Pump()
        Assert.Equal("(6.12)", f.lbl_res_11.Text)
        Dim positive = f.lbl_res_15.Text
        f.txtInput_10.Text = "-150"
        Ui.Pump()
        Assert.Equal(positive, f.lbl_res_15.Text)
        f.Close()
    End Sub

    ''' <summary>
    ''' A negative Mz.Ed with 300 kN tension counts by its magnitude in (6.41): n = 0.34 gives the
    ''' exponent beta = 1.7, which a negative base would turn into NaN.
    ''' </summary>
    <Fact>
    Public Sub NegativeMinorMomentWithTensionIsCheckedBy641()
        Dim f = OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        f.txtInput_3.Text = "2000"
        f.txtInput_4.Text = "2000"
        f.txtInput_5.Text = "2000"
        f.txtInput_8.Text = "0"
        f.txtInput_10.Text = "0"
        f.txtInput_7.Text = "-300"
        f.txtInput_9.Text = "5"
        Ui.Pump()
        Assert.Equal("(6.41)", f.lbl_res_11.Text)
        Dim positive = f.lbl_res_15.Text
        Assert.True(f.lblPass_Fail_2.BackColor = Color.Lime, positive)
        f.txtInput_9.Text = "-5"
        Ui.Pump()
        Assert.Equal(positive, f.lbl_res_15.Text)
        Assert.True(f.lblPass_Fail_2.BackColor = Color.Lime, f.lbl_res_15.Text)
        f.Close()
    End Sub

    ''' <summary>
    ''' A stocky beam whose only load is 250 kN of shear (over Vz,Rd, about 204 kN): the printed
    ''' sheet's verdict follows the failed shear check.
    ''' </summary>
    <Fact>
    Public Sub PrintedVerdictCountsTheShearCheck()
        Dim f = OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        f.txtInput_3.Text = "500"
        f.txtInput_4.Text = "500"
        f.txtInput_5.Text = "500"
        f.txtInput_7.Text = "0"
        f.txtInput_8.Text = "0"
        f.txtInput_9.Text = "0"
        f.txtInput_10.Text = "250"
        Ui.Pump()
        Assert.Equal(Color.Red, f.lblPass_Fail_0.BackColor)
        Dim before = Frame2DUi.Pdfs()
        Ui.Dismissing(Function()
                          f.mnuPrint.PerformClick()
                          Return Nothing
                      End Function, DialogResult.OK, AddressOf Frame2DUi.PressPrint)
        Dim text = Frame2DUi.PdfText(Frame2DUi.NewPdfs(before))
        Assert.Contains("Section fails", text)
        Assert.DoesNotContain("Section O.K.", text)
        f.Close()
    End Sub

    ''' <summary>
    ''' 6.2.10: 150 kN of z shear (over half of Vpl,z,Rd, about 204 kN) is reported as reducing
    ''' Mc,y,Rd, not Mc,z,Rd.
    ''' </summary>
    <Fact>
    Public Sub HighZShearIsReportedOnTheMajorAxisMoment()
        Dim f = OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        f.txtInput_3.Text = "2000"
        f.txtInput_4.Text = "2000"
        f.txtInput_5.Text = "2000"
        f.txtInput_7.Text = "0"
        f.txtInput_8.Text = "30"
        f.txtInput_10.Text = "150"
        Ui.Pump()
        f.cmdMoreData.PerformClick()
        Ui.Pump()
        Dim view = Application.OpenForms.OfType(Of BS_EN_1993_2005.frmMainTextEditor)().Last()
        Dim text = view.rtbDoc.Text
        view.Close()
        Assert.Contains("Mcz.Rd is not reduced by high Y direction shear", text)
        Assert.Contains("Mcy.Rd is reduced by", text)
        f.Close()
    End Sub
End Class
