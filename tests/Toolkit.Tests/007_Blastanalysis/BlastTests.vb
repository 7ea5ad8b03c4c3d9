Imports Xunit

Public Class BlastTests
    ''' <summary>The main form as the start shows it (its default instance, which the run classes write to), with the data in the current folder.</summary>
    Private Shared Function StartForm() As Blast_analysis.frmMain
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim f = Blast_analysis.My.MyProject.Forms.frmMain
        f.Show()
        Ui.Pump()
        Return f
    End Function

    Private Shared Sub ApplyLoadHistory(f As Blast_analysis.frmMain, ParamArray tf()() As String)
        Dim t() = {f.txtLoadT_1, f.txtLoadT_2, f.txtLoadT_3, f.txtLoadT_4, f.txtLoadT_5}
        Dim fo() = {f.txtLoadF_1, f.txtLoadF_2, f.txtLoadF_3, f.txtLoadF_4, f.txtLoadF_5}
        For i = 0 To 4
            t(i).Text = If(i < tf.Length, tf(i)(0), "")
            fo(i).Text = If(i < tf.Length, tf(i)(1), "")
        Next
        f.cmdLoadingHistory.PerformClick()
    End Sub

    ''' <summary>
    ''' An undamped elastic SDOF under a suddenly applied load held much longer than its period
    ''' reaches twice the static displacement: 2 F/k = 2 x 10 kN / 1e6 N/m = 20 mm.
    ''' </summary>
    <Fact>
    Public Sub UserSdofStepLoadGivesTwiceTheStaticDisplacement()
        Dim f = StartForm()
        ApplyLoadHistory(f, {"0", "10"}, {"1", "10"}, {"1.001", "0"})
        f.optLoad_11.Checked = True
        f.txtUserSDOF_0.Text = "1000"
        f.txtUserSDOF_1.Text = "1000000"
        f.txtUserSDOF_2.Text = "0"
        f.txtUserSDOF_3.Text = "1000000000"
        f.txtUserSDOF_4.Text = "-1000000000"
        f.txtUserSDOF_5.Text = "0.0005"
        Ui.Dismissing(Sub() f.cmdUserSDOF.PerformClick())
        Dim maxDisp = f.grdSDOF.Rows.Cast(Of DataGridViewRow)().Max(Function(r) CDbl(r.Cells(4).Value))
        Assert.InRange(maxDisp, 0.0196, 0.0204)
        Assert.NotNull(f.picResults_1.Image)
        f.Close()
    End Sub

    ''' <summary>A light blast (20 kN triangular pulse) on a pinned 6 m beam of the last listed section.</summary>
    Private Shared Function RunPinnedBeam() As Blast_analysis.frmMain
        Return RunBeam(Function(f) f.optLoad_0, {"0", "0"}, {"0.005", "20"}, {"0.01", "0"})
    End Function

    ''' <summary>The same beam, with the loading pattern that pick chooses and the load history given.</summary>
    Private Shared Function RunBeam(pick As Func(Of Blast_analysis.frmMain, RadioButton), ParamArray tf()() As String) As Blast_analysis.frmMain
        Dim f = StartForm()
        ApplyLoadHistory(f, tf)
        pick(f).Checked = True
        f.cmdProceed.PerformClick()
        f.lstSections.SelectedIndex = f.lstSections.Items.Count - 1
        Ui.Dismissing(Sub() f.cmdApplySectionData_0.PerformClick())
        f.txtStructure_0.Text = "6000"
        f.txtStructure_1.Text = "500"
        f.txtStructure_4.Text = "2"
        f.optGravityEffect_2.Checked = True
        Ui.Dismissing(Sub() f.cmdApplyStructureData.PerformClick())
        Return f
    End Function

    ''' <summary>
    ''' Fixed ends with loads at the third points are symmetric, so in an elastic response both
    ''' supports carry the same reactions, here under a 20 kN load held for 1 s.
    ''' </summary>
    <Fact>
    Public Sub SymmetricThirdPointBlastGivesEqualReactionsAtBothSupports()
        Dim f = RunBeam(Function(g) g.optLoad_8, {"0", "20"}, {"1", "20"}, {"1.001", "0"})
        Assert.Equal("elastic", f.lblVer103_0.Text)
        Assert.Equal(f.lblCodeCheckReaction1Max.Text.Substring(1), f.lblCodeCheckReaction2Max.Text.Substring(1))
        Assert.Equal(f.lblCodeCheckReaction1Min.Text.Substring(1), f.lblCodeCheckReaction2Min.Text.Substring(1))
        f.Close()
    End Sub

    ''' <summary>A cantilever is held only at support 2, so after a plastic response the free end 1 still shows no reaction.</summary>
    <Fact>
    Public Sub CantileverFreeEndCarriesNoReactionAfterPlasticResponse()
        Dim f = RunBeam(Function(g) g.optLoad_10, {"0", "0"}, {"0.005", "300"}, {"0.01", "0"})
        Assert.Equal("plastic", f.lblVer103_0.Text)
        Assert.Equal("1 max = 0.00", f.lblCodeCheckReaction1Max.Text)
        Assert.Equal("1 min = 0.00", f.lblCodeCheckReaction1Min.Text)
        f.Close()
    End Sub

    ''' <summary>Applying the load history with the time boxes empty, or one zero-force point, is refused with a message.</summary>
    <Fact>
    Public Sub LoadHistoryWithoutTwoPointsIsRefusedNotCrashed()
        Dim f = StartForm()
        ApplyLoadHistory(f)
        Assert.Equal("t values are all zero", f.lblErrorLoading.Text.Trim())
        ApplyLoadHistory(f, {"1", "0"})
        Assert.Equal("F values are all zero", f.lblErrorLoading.Text.Trim())
        f.Close()
    End Sub

    ''' <summary>
    ''' UC 152x152x23 at Fy 355 (e = 0.88): flange b/T = 76.1/6.8 = 11.2 lies between 10e and 15e,
    ''' so it is semi-compact (class 3), while the web (d/t 23.9) is plastic. The section takes the
    ''' worse class, so the strain limit is 1 % and, under a 1000 kN blast on the pinned 6 m beam,
    ''' the ductility capacity (about 3.2) is below the demand and the beam ductility check fails.
    ''' </summary>
    <Fact>
    Public Sub SemiCompactFlangeGovernsTheBeamDuctilityCheck()
        Dim f = StartForm()
        ApplyLoadHistory(f, {"0", "0"}, {"0.005", "1000"}, {"0.01", "0"})
        f.optLoad_0.Checked = True
        f.cmdProceed.PerformClick()
        f.lstSections.SelectedIndex = f.lstSections.FindString("UC 152x152x23")
        f.txtFy_0.Text = "355"
        Ui.Dismissing(Sub() f.cmdApplySectionData_0.PerformClick())
        f.txtStructure_0.Text = "6000"
        f.txtStructure_1.Text = "500"
        f.txtStructure_4.Text = "2"
        f.optGravityEffect_2.Checked = True
        Ui.Dismissing(Sub() f.cmdApplyStructureData.PerformClick())
        Ui.Reveal(f.cmdViewDuctility)
        f.cmdViewDuctility.PerformClick()
        Dim details = Blast_analysis.My.MyProject.Forms.frmCodeData.txtData.Text
        Blast_analysis.My.MyProject.Forms.frmCodeData.Close()
        Assert.Contains("class used = 3", details)
        Assert.Equal("X", f.lblPassFail_4.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub PinnedBeamUnderSmallBlastRespondsElastically()
        Dim f = RunPinnedBeam()
        Assert.Equal("", f.lblErrorStructure.Text.Trim())
        Assert.Equal("elastic", f.lblVer103_0.Text)
        Assert.True(f.grdSDOF.Rows.Count > 10)
        Assert.NotNull(f.picBMD.Image)
        Assert.NotNull(f.picResults_0.Image)
        f.Close()
    End Sub

    ''' <summary>
    ''' The blast BMD read-out, put at mid-span by the run, is the pinned UDL moment of the peak
    ''' spring force R (kN): R L / 8 on the 6 m span, sagging positive.
    ''' </summary>
    <Fact>
    Public Sub BlastMomentAtMidSpanIsPeakSpringForceTimesSpanOverEight()
        Dim f = RunPinnedBeam()
        Dim r = f.grdSDOF.Rows.Cast(Of DataGridViewRow)().Max(Function(row) CDbl(row.Cells(6).Value))
        Assert.Equal(" 3.00", f.lblBMDOut_0.Text)
        Assert.InRange(CDbl(f.lblBMDOut_1.Text), r * 6 / 8 - 0.1, r * 6 / 8 + 0.1)
        f.Close()
    End Sub

    ''' <summary>The AISC check and the ductility check run on the response, and the SDOF report goes to Word.</summary>
    <Fact>
    Public Sub CodeAndDuctilityChecksAndWordReport()
        Dim f = RunPinnedBeam()
        Ui.Reveal(f.cmdRunCodeCheck)
        f.cboCodeToUse.SelectedIndex = 0
        Dim inputs = {f.txtCodeCheckIn_0, f.txtCodeCheckIn_1, f.txtCodeCheckIn_2, f.txtCodeCheckIn_3, f.txtCodeCheckIn_4,
                      f.txtCodeCheckIn_5, f.txtCodeCheckIn_6, f.txtCodeCheckIn_7, f.txtCodeCheckIn_8, f.txtCodeCheckIn_9}
        Dim values = {"1", "1", "1", "6000", "6000", "6000", "0", "50000000", "0", "10000"}
        For i = 0 To 9
            inputs(i).Text = values(i)
        Next
        f.txtCodeCheckIn_12.Text = "275"
        Ui.Dismissing(Sub() f.cmdRunCodeCheck.PerformClick())
        Assert.NotEqual("", f.lblCodeOut_0.Text)
        Ui.Reveal(f.cmdRunDuctility)
        Ui.Dismissing(Sub() f.cmdRunDuctility.PerformClick())
        Assert.True(f.mnuPrintDuctility.Enabled)
        Dim before = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt")
        Ui.Dismissing(Sub() f.mnuSDOFMSWord.PerformClick())
        Dim added = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").Except(before).ToList()
        Assert.Single(added)
        Assert.Contains("elastic", IO.File.ReadAllText(added(0)))
        f.Close()
    End Sub
    ''' <summary>
    ''' The beam's channel (PFC 200x90x30), 1 m long, with its compression flange braced (Lb = 0)
    ''' and 10 kN axial only, is clearly adequate: the AISC check shows a small number and passes.
    ''' </summary>
    <Fact>
    Public Sub BracedChannelUnderLightAxialLoadPassesTheCodeCheck()
        Dim f = RunPinnedBeam()
        Ui.Reveal(f.cmdRunCodeCheck)
        f.cboCodeToUse.SelectedIndex = 0
        Dim inputs = {f.txtCodeCheckIn_0, f.txtCodeCheckIn_1, f.txtCodeCheckIn_2, f.txtCodeCheckIn_3, f.txtCodeCheckIn_4,
                      f.txtCodeCheckIn_5, f.txtCodeCheckIn_6, f.txtCodeCheckIn_7, f.txtCodeCheckIn_8, f.txtCodeCheckIn_9}
        Dim values = {"1", "1", "1", "0", "1000", "1000", "10", "0", "0", "0"}
        For i = 0 To 9
            inputs(i).Text = values(i)
        Next
        f.txtCodeCheckIn_12.Text = "275"
        Ui.Dismissing(Sub() f.cmdRunCodeCheck.PerformClick())
        Assert.InRange(CDbl(f.lblCodeOut_1.Text), 0, 0.1)
        Assert.Equal("", f.lblPassFail_1.Text)
        f.Close()
    End Sub

    ''' <summary>The SDOF report printed goes to the PDF printer.</summary>
    <Fact>
    Public Sub SdofReportPrintsToPdf()
        Dim f = RunPinnedBeam()
        Dim pdfDir = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim before = If(IO.Directory.Exists(pdfDir), IO.Directory.GetFiles(pdfDir, "*.pdf"), New String() {})
        Ui.Dismissing(Sub() f.mnuSDOFPrint.PerformClick())
        f.Close()
        Dim printed As New List(Of String)
        For i = 1 To 40
            If IO.Directory.Exists(pdfDir) Then printed = IO.Directory.GetFiles(pdfDir, "*.pdf").Except(before).ToList()
            If printed.Count > 0 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotEmpty(printed)
    End Sub
End Class
