Imports Xunit

''' <summary>AISC 360: the continuous beam and the batch analysis over load combinations.</summary>
<Collection("AISC 360")>
Public Class AiscBeamTests
    ''' <summary>
    ''' Two equal 10 ft spans, 2 kip/ft on both: the moment over the middle support is
    ''' wL^2/8 = 25 kip-ft; the plots are drawn. Saved and opened in a new beam form through the
    ''' File menu, both spans keep their loads and give the same moments.
    ''' </summary>
    <Fact>
    Public Sub ContinuousBeamSupportMomentSavedAndReopened()
        Dim f = AiscMemberTests.StartForm()
        Try
            AiscMemberTests.PickSection(f, "W8X31")
            f.cmdContinuousBeam.PerformClick()
            Dim b = AiscMemberTests.Opened(Of AISC_360_22.frmSpanAnalysis)()
            b.cboSpans.Text = "2"
            b.txtSpanL1.Text = "10"
            b.txtSpanL2.Text = "10"
            b.cboSections.SelectedIndex = b.cboSections.FindStringExact("W8X31")
            b.chkSectionAll.Checked = True
            b.cmdApplySections.PerformClick()
            For Each spanTab In {0, 1}
                b.tabSpanLoads.SelectedIndex = spanTab
                AiscMemberTests.ClickOn(b.picUDL)
                b.txt_load_w_0.Text = "2"
                b.txt_dist_l_0.Text = "0"
                b.txt_dist_l_1.Text = "10"
                b.cmdAddLoad.PerformClick()
            Next
            Ui.Dismissing(Sub() b.cmdRunAnalysis.PerformClick())
            Assert.Equal("-ve M = -25.00", b.lblMaxM1.Text)
            Assert.Equal("+ve M = 14.06", b.lblMaxM2.Text) ' 9wL^2/128
            Assert.NotNull(b.picPlot_BMD.Image)
            Assert.NotNull(b.picPlot_SFD.Image)

            Dim fname = Ui.FileIn("aisc360_2spans.dat")
            Ui.WithFile(b.dlgSave, fname, Sub() b.mnuFileSave.PerformClick())
            Ui.Dismissing(Sub() b.Close())
            f.cmdContinuousBeam.PerformClick()
            Dim r = AiscMemberTests.Opened(Of AISC_360_22.frmSpanAnalysis)()
            Assert.NotSame(b, r)
            Ui.WithFile(r.dlgOpen, fname, Sub() r.mnuFileOpen.PerformClick())
            Ui.Dismissing(Sub() r.cmdRunAnalysis.PerformClick())
            Assert.Equal("-ve M = -25.00", r.lblMaxM1.Text)
            Assert.Equal("+ve M = 14.06", r.lblMaxM2.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' A beam file whose first load in span 1 has an empty type key, followed by the UDLs of the
    ''' case above (2 kip/ft on two 10 ft spans): opened through the File menu, the keyless load
    ''' takes no grid row, both UDLs are kept, and the support moment is wL^2/8 = 25 kip-ft.
    ''' </summary>
    <Fact>
    Public Sub ContinuousBeamFileWithKeylessLoadOpens()
        Dim f = AiscMemberTests.StartForm()
        Try
            Dim fname = Ui.FileIn("aisc360_keyless.dat")
            Dim udl = {"UDL", "3", "0", "2", "0", "0", "10"}
            IO.File.WriteAllText(fname, String.Join(vbLf, {"Beam analysis", "US", "2", "10", "10", "0", "0", "0"}.
                Concat(Enumerable.Repeat("4.96 , 56.2 ,  , All = ", 5)).
                Concat({"2", "span1", "point", "", "0", "0", "0", "0", "0"}).Concat(udl).
                Concat({"span2"}).Concat(udl)) & vbLf)
            f.cmdContinuousBeam.PerformClick()
            Dim b = AiscMemberTests.Opened(Of AISC_360_22.frmSpanAnalysis)()
            Ui.WithFile(b.dlgOpen, fname, Sub() b.mnuFileOpen.PerformClick())
            Assert.Equal(1, b.dgvSpan1.Rows.Count)
            Assert.Equal("UDL", CStr(b.dgvSpan1.Rows(0).Cells(0).Value))
            Assert.Equal(1, b.dgvSpan2.Rows.Count)
            Ui.Dismissing(Sub() b.cmdRunAnalysis.PerformClick())
            Assert.Equal("-ve M = -25.00", b.lblMaxM1.Text)
            Assert.Equal("+ve M = 14.06", b.lblMaxM2.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' A section table that holds no sections (only a comment line) as the stored section file:
    ''' the continuous beam form still opens, with an empty section list.
    ''' </summary>
    <Fact>
    Public Sub ContinuousBeamOpensOnASectionFileWithNoSections()
        Dim f = AiscMemberTests.StartForm()
        Dim stored = GetSetting("SpanAnalysis", "Sectionfile", "datafile", "American")
        Try
            Dim folder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "files", "nosections")
            IO.Directory.CreateDirectory(folder)
            IO.File.WriteAllText(IO.Path.Combine(folder, "Sect_US.dat"), "* no sections" & vbLf)
            Environment.CurrentDirectory = folder
            SaveSetting("SpanAnalysis", "Sectionfile", "datafile", "American")
            Dim opening = Ui.Dismissing(Sub() f.cmdContinuousBeam.PerformClick())
            Assert.Empty(opening.Texts)
            Dim b = AiscMemberTests.Opened(Of AISC_360_22.frmSpanAnalysis)()
            Assert.True(b IsNot Nothing AndAlso b.Visible)
            Assert.Equal(0, b.cboSections.Items.Count)
        Finally
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            SaveSetting("SpanAnalysis", "Sectionfile", "datafile", stored)
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' A 10 ft beam fixed at the start, UDL 1 kip/ft, and a 10 kip-ft moment applied at the fixed
    ''' end: the support takes that moment, so the beam does not deflect at the support.
    ''' </summary>
    <Fact>
    Public Sub MomentAtFixedEndLeavesSupportUndeflected()
        Dim f = AiscMemberTests.StartForm()
        Try
            AiscMemberTests.PickSection(f, "W8X31")
            Ui.Dismissing(Sub() AiscMemberTests.Press(f.cmd_calc_loads))
            Dim b = AiscMemberTests.Opened(Of AISC_360_22.frmBeamAnalysisUnits)()
            b.txt_span.Text = "10"
            b.opt_ec_start_1.Checked = True
            AiscMemberTests.ClickOn(b.img_UDL)
            b.txt_load_w_1.Text = "1"
            b.txt_dist_l_0.Text = "0"
            b.txt_dist_l_1.Text = "10"
            Ui.Dismissing(Sub() b.cmd_add_load.PerformClick())
            AiscMemberTests.ClickOn(b.img_moment)
            b.txt_load_w_1.Text = "10"
            b.txt_dist_l_0.Text = "0"
            Ui.Dismissing(Sub() b.cmd_add_load.PerformClick())
            b.hsc_cursor.Value = 2
            b.hsc_cursor.Value = 1
            Assert.Equal("0.00", b.lbl_dist.Text)
            Assert.Equal("0.00", b.lbl_deflection.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' A simply supported 10 ft beam, UDL 1 kip/ft, shown with the negative moment convention:
    ''' the mid-span moment reads -wL^2/8 = -12.50 kip-ft, and still does after the full report
    ''' is printed.
    ''' </summary>
    <Fact>
    Public Sub NegativeMomentConventionKeptAfterPrinting()
        Dim f = AiscMemberTests.StartForm()
        Try
            AiscMemberTests.PickSection(f, "W8X31")
            Ui.Dismissing(Sub() AiscMemberTests.Press(f.cmd_calc_loads))
            Dim b = AiscMemberTests.Opened(Of AISC_360_22.frmBeamAnalysisUnits)()
            b.txt_span.Text = "10"
            AiscMemberTests.ClickOn(b.img_UDL)
            b.txt_load_w_1.Text = "1"
            b.txt_dist_l_0.Text = "0"
            b.txt_dist_l_1.Text = "10"
            Ui.Dismissing(Sub() b.cmd_add_load.PerformClick())
            Ui.Dismissing(Sub() b.mnuBMplot_1.PerformClick())
            Dim mid = b.hsc_cursor.Value
            Assert.Equal("-12.50", b.lbl_moment.Text)
            AiscMemberTests.Printing(Sub() b.mnuFullPrint.PerformClick())
            b.hsc_cursor.Value = 1
            b.hsc_cursor.Value = mid
            Assert.Equal("-12.50", b.lbl_moment.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' One basic load (UDL 1 kip/ft over a 10 ft span, M = 12.5 kip-ft) in two combinations,
    ''' factors 1.0 and 2.0: the results grid gives 12.50 and 25.00 kip-ft.
    ''' </summary>
    <Fact>
    Public Sub BatchOverLoadCombinations()
        Dim f = AiscMemberTests.StartForm()
        Try
            AiscMemberTests.PickSection(f, "W8X31")
            f.cmdBatchAnalysis.PerformClick()
            Dim b = AiscMemberTests.Opened(Of AISC_360_22.frmBatchAnalysis)()
            b.txt_span.Text = "10"
            b.cmdNewLoad.PerformClick()
            Dim r = b.grdLoads.Rows(0)
            r.Cells(0).Value = "D"
            r.Cells(1).Value = "dead"
            r.Cells(4).Value = "U"
            r.Cells(5).Value = "1"
            r.Cells(6).Value = "0"
            r.Cells(8).Value = "10"
            ' A second basic load, a full-span UDL typed as the instructions allow: a = 0, b blank.
            b.cmdNewLoad.PerformClick()
            r = b.grdLoads.Rows(1)
            r.Cells(0).Value = "L"
            r.Cells(1).Value = "live"
            r.Cells(4).Value = "U"
            r.Cells(5).Value = "1"
            r.Cells(6).Value = "0"
            AiscMemberTests.Press(b.cmdSaveBasicLoads)
            Assert.Equal(Color.Lime, b.lblBasicLoadsApplied.BackColor)
            b.grdLoadCombs.Rows.Add("C1", "D", "1.0")
            b.grdLoadCombs.Rows.Add("C2", "D", "2.0")
            Ui.Dismissing(Sub() AiscMemberTests.Press(b.cmdRunAnalyses))
            Assert.Equal(2, b.grdResults.Rows.Cast(Of DataGridViewRow)().Count(Function(x) Not x.IsNewRow))
            Assert.Equal("12.50", CStr(b.grdResults.Rows(0).Cells(2).Value))
            Assert.Equal("25.00", CStr(b.grdResults.Rows(1).Cells(2).Value))
            ' An ID typed again in another case and spacing is reported, not raised.
            b.grdLoads.Rows(1).Cells(0).Value = "d "
            AiscMemberTests.Press(b.cmdSaveBasicLoads)
            Assert.Contains("Row 2. Load ID is repeated", b.lstErrors.Items.Cast(Of Object)().Select(Function(o) o.ToString()))
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub
End Class
