Imports Xunit

''' <summary>The member check of BS_EN_19902_2007 (frmMain) sent to Word (Print > To MS Word).</summary>
<Collection("BS EN programs")>
Public Class WordReportTests19902

    <Fact>
    Public Sub WordReportHoldsTheGoverningCheck()
        Dim f = MemberCheckTests19902.OpenMain()
        f.lstSections.SelectedItem = "CHS 219.1x8.0"
        Ui.Pump()
        f.txtInput_4.Text = "3000"
        f.txtInput_5.Text = "3000"
        f.txtInput_7.Text = "100"
        f.txtInput_8.Text = "400"
        Ui.Pump()
        Assert.True(MemberCheckTests19902.Failed(f.lblPass_Fail_2), "400 kNm on a CHS 219.1x8 fails (13.3-8)")

        Dim before = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt")
        Ui.Dismissing(Sub() f.mnuPrintMSWord.PerformClick())
        Dim added = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").Except(before).ToList()
        Assert.Single(added)
        Dim text = IO.File.ReadAllText(added(0))
        Assert.Contains("Code check to BS EN ISO 19902:2007", text)
        ' The governing interaction (13.3-8) as the form shows it, and the verdict.
        Assert.Contains("(13.3-8)" & vbTab & f.lbl_res_13.Text & f.lbl_res_14.Text & f.lbl_res_15.Text, text)
        Assert.Contains("Section fails", text)
        f.Close()
    End Sub
End Class
