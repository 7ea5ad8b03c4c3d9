Imports Xunit

''' <summary>
''' The member code check of BS_EN_19902_2007 (frmMain): tubulars to BS EN ISO 19902, other shapes
''' to EN 1993-1-1, run through the form's own inputs.
''' </summary>
<Collection("BS EN programs")>
Public Class MemberCheckTests19902

    Friend Shared Function OpenMain() As BS_EN_19902_2007.frmMain
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ' The start's main form is the default instance: the run objects write their results there.
        Dim f = BS_EN_19902_2007.My.MyProject.Forms.frmMain
        f.Show()
        Ui.Pump()
        Return f
    End Function

    Friend Shared Function Failed(lbl As Label) As Boolean
        Return lbl.Visible AndAlso lbl.BackColor = Color.Red
    End Function

    Friend Shared Function Passed(lbl As Label) As Boolean
        Return lbl.Visible AndAlso lbl.BackColor = Color.Lime
    End Function

    <Fact>
    Public Sub TubularIsCheckedTo19902AndAnOverloadFails()
        Dim f = OpenMain()
        f.lstSections.SelectedItem = "CHS 219.1x8.0"
        Ui.Pump()
        Assert.Equal("O", f.SectionObject.Shape)
        f.txtInput_4.Text = "3000"
        f.txtInput_5.Text = "3000"
        f.txtInput_7.Text = "100"
        Ui.Pump()
        Assert.Equal("BSEN19902", f.CodeCheckObject.CodeCheckUsed)
        Assert.True(Passed(f.lblPass_Fail_1), "100 kN on a CHS 219.1x8 passes")
        Assert.True(Val(f.lbl_res_9.Text) < 0.2)

        f.txtInput_8.Text = "400"
        Ui.Pump()
        Assert.True(Failed(f.lblPass_Fail_1), "400 kNm on a CHS 219.1x8 fails")
        f.Close()
    End Sub

    <Fact>
    Public Sub ISectionIsCheckedToEC3AndLcrTReachesTheCheck()
        Dim f = OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        Ui.Pump()
        Assert.Equal("EC3_2005", f.CodeCheckObject.CodeCheckUsed)
        f.txtInput_3.Text = "2000"
        f.txtInput_4.Text = "2000"
        f.txtInput_5.Text = "2000"
        f.txtInput_8.Text = "30"
        Ui.Pump()
        Dim passMsgs = String.Join("|", f.lstErrors.Items.Cast(Of Object)())
        Assert.False(f.lstErrors.Visible, passMsgs)
        Assert.False(Failed(f.lblPass_Fail_0) Or Failed(f.lblPass_Fail_1) Or Failed(f.lblPass_Fail_2))

        ' Mc,y,Rd of a UB 203x133x25 in S 275 is about 71 kNm: 100 kNm fails.
        f.txtInput_8.Text = "100"
        Ui.Pump()
        Assert.True(Failed(f.lblPass_Fail_0) Or Failed(f.lblPass_Fail_1) Or Failed(f.lblPass_Fail_2))

        ' The torsional-flexural buckling length is its own input, apart from kc, and
        ' reaches the calculation the user views.
        f.txtInput_8.Text = "0"
        f.txtInput_7.Text = "100"
        f.txtLcrT.Text = "2500"
        Ui.Pump()
        Assert.Equal("1.00", f.txtInput_13.Text)
        f.cmdViewCalcData.PerformClick()
        Ui.Pump()
        Dim view = Application.OpenForms.OfType(Of BS_EN_19902_2007.frmMainTextEditor)().Last()
        Assert.Contains("Lcr.T = 2500.00", view.rtbDoc.Text)
        view.Close()
        f.Close()
    End Sub

    ''' <summary>A hogging (negative) moment alone is checked, not left showing the last run's verdict.</summary>
    <Fact>
    Public Sub TubularWithOnlyAHoggingMomentIsChecked()
        Dim f = OpenMain()
        f.lstSections.SelectedItem = "CHS 219.1x8.0"
        Ui.Pump()
        f.txtInput_4.Text = "3000"
        f.txtInput_5.Text = "3000"
        f.txtInput_8.Text = "0"
        f.txtInput_7.Text = "100"
        Ui.Pump()
        Assert.True(Passed(f.lblPass_Fail_2), "100 kN on a CHS 219.1x8 passes")
        f.txtInput_7.Text = "0"
        f.txtInput_8.Text = "-400"
        Ui.Pump()
        Assert.True(Failed(f.lblPass_Fail_2), "-400 kNm on a CHS 219.1x8 fails (13.3-8)")
        f.Close()
    End Sub

    ''' <summary>EC3: a hogging moment alone, and a large negative shear, fail as their magnitudes do.</summary>
    <Fact>
    Public Sub ISectionWithAHoggingMomentOrANegativeShearFails()
        Dim f = OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        Ui.Pump()
        f.txtInput_3.Text = "2000"
        f.txtInput_4.Text = "2000"
        f.txtInput_5.Text = "2000"
        f.txtInput_7.Text = "0"
        f.txtInput_10.Text = "0"
        f.txtInput_8.Text = "30"
        Ui.Pump()
        Assert.False(Failed(f.lblPass_Fail_0) Or Failed(f.lblPass_Fail_1) Or Failed(f.lblPass_Fail_2))
        ' Mc,y,Rd is about 71 kNm: -100 kNm fails.
        f.txtInput_8.Text = "-100"
        Ui.Pump()
        Assert.True(Failed(f.lblPass_Fail_1) Or Failed(f.lblPass_Fail_2), "-100 kNm on a UB 203x133x25 fails")
        ' Vpl,z,Rd is about 200 kN: -500 kN fails (6.17).
        f.txtInput_8.Text = "30"
        f.txtInput_10.Text = "-500"
        Ui.Pump()
        Assert.True(Failed(f.lblPass_Fail_0), "-500 kN shear on a UB 203x133x25 fails (6.17)")
        f.Close()
    End Sub

    ''' <summary>
    ''' Cm calculator: an end moment edited after Calculate needs a new Calculate before Apply; the
    ''' applied Cmy is then 0.6 + 0.4 x 50/100 = 0.8, not the 0.4 of the first moments.
    ''' </summary>
    <Fact>
    Public Sub CmAppliedIsFromTheEditedMoments()
        Dim f = OpenMain()
        f.lstSections.SelectedItem = "CHS 219.1x8.0"
        Ui.Pump()
        Norsok004.NorsokMemberTests.Driving(Of BS_EN_19902_2007.frmCmFactors)(
            Sub() f.cmdCalcCm.PerformClick(),
            Sub(d)
                d.optLoaded_1.Checked = True
                d.txtMoments_0.Text = "100"
                d.txtMoments_1.Text = "-100"
                d.cmdCalculate.PerformClick()
                d.txtMoments_1.Text = "50"
                d.optCm_0.Checked = True
                d.cmdApply.PerformClick()
                d.cmdCalculate.PerformClick()
                d.cmdApply.PerformClick()
            End Sub)
        Assert.Equal("0.8", f.txtCHSinput_0.Text)
        f.Close()
    End Sub

    ''' <summary>
    ''' User section: a stored entry without web stiffeners, picked after one with them, is checked
    ''' without stiffeners, not with the earlier entry's spacing.
    ''' </summary>
    <Fact>
    Public Sub StoredUserSectionWithoutStiffenersIsCheckedWithout()
        Dim f = OpenMain()
        f.txtInput_3.Text = "2000"
        f.txtInput_4.Text = "2000"
        f.txtInput_5.Text = "2000"
        f.txtInput_7.Text = "100"
        f.txtInput_8.Text = "30"
        Dim u = BS_EN_19902_2007.My.MyProject.Forms.frmUserSection
        For Each entry In {"I38 stiffened", "I38 plain"}
            f.cmdUserSection.PerformClick()
            Ui.Pump()
            u.cboPreviousSections.Text = entry
            u.txtIn_1.Text = "500"
            u.txtIn_2.Text = "200"
            u.txtIn_3.Text = "15"
            u.txtIn_4.Text = "8"
            If entry = "I38 stiffened" Then u.txtIn_12.Text = "500"
            u.cmdFinished_1.PerformClick()
            Ui.Pump()
        Next
        f.cmdUserSection.PerformClick()
        Ui.Pump()
        u.cboPreviousSections.SelectedIndex = u.cboPreviousSections.Items.IndexOf("I38 stiffened")
        u.cboPreviousSections.SelectedIndex = u.cboPreviousSections.Items.IndexOf("I38 plain")
        u.cmdFinished_1.PerformClick()
        Ui.Pump()
        f.cmdViewCalcData.PerformClick()
        Ui.Pump()
        Dim view = Application.OpenForms.OfType(Of BS_EN_19902_2007.frmMainTextEditor)().Last()
        Assert.Contains("check web buckling", view.rtbDoc.Text)
        Assert.DoesNotContain("web stiffs at", view.rtbDoc.Text)
        view.Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' EC3 6.2.8: 150 kN of z shear (over half of Vpl,z,Rd, about 204 kN) reduces Mc,y,Rd only:
    ''' Mc,z,Rd stays as with no shear, and the 6.2.10 lines pair each factor with its own axis.
    ''' </summary>
    <Fact>
    Public Sub HighZShearReducesOnlyTheMajorAxisMoment()
        Dim f = OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        Ui.Pump()
        f.txtInput_3.Text = "2000"
        f.txtInput_4.Text = "2000"
        f.txtInput_5.Text = "2000"
        f.txtInput_7.Text = "0"
        f.txtInput_8.Text = "30"
        f.txtInput_10.Text = "0"
        Ui.Pump()
        Dim calc = Function()
                       f.cmdViewCalcData.PerformClick()
                       Ui.Pump()
                       Dim view = Application.OpenForms.OfType(Of BS_EN_19902_2007.frmMainTextEditor)().Last()
                       Dim t = view.rtbDoc.Text
                       view.Close()
                       Return t
                   End Function
        Dim mcz0 = System.Text.RegularExpressions.Regex.Match(calc(), "MczRd = ([0-9.]+)").Groups(1).Value
        f.txtInput_10.Text = "150"
        Ui.Pump()
        Dim text = calc()
        Assert.NotEqual("", mcz0)
        Assert.Equal(mcz0, System.Text.RegularExpressions.Regex.Match(text, "MczRd = ([0-9.]+)").Groups(1).Value)
        Assert.Contains("Mcz.Rd is not reduced by high Y direction shear", text)
        Assert.Contains("Mcy.Rd is reduced by", text)
        f.Close()
    End Sub
End Class
