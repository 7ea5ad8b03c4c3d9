Imports System.Reflection
Imports Xunit
Imports ValmeTro

Namespace ValmeTroApi

    ''' <summary>ValmeTro.exe: 006's main form (the default instance the start shows, after the
    ''' licence check) checking to AISC 1989 ASD / API WSD, and the forms it opens.</summary>
    Public Class ValmeTroTests
        Private Shared ReadOnly Thrown As New List(Of Exception)
        Private Shared mHooked As Boolean

        Private Shared Function Start() As frmMain
            If Not mHooked Then
                AddHandler Application.ThreadException, Sub(s, e) Thrown.Add(e.Exception)
                mHooked = True
            End If
            Thrown.Clear()
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            Dim f As frmMain = ValmeTro.My.MyProject.Forms.frmMain
            f.Show()
            Ui.Pump()
            f.Combo_sect.SelectedIndex = f.Combo_sect.FindStringExact("American")
            Ui.Pump()
            Return f
        End Function

        Private Shared Sub Pick(f As frmMain, id As String)
            f.cmdShape_All.PerformClick()
            Dim i = f.lstSections.FindStringExact(id)
            Assert.True(i >= 0, id & " not listed")
            f.lstSections.SelectedIndex = i
            Ui.Pump()
        End Sub

        Private Shared Function Opened(Of T As Form)() As T
            Return Application.OpenForms.OfType(Of T)().LastOrDefault()
        End Function

        Private Shared Sub CloseAll(f As Form)
            For Each g In Application.OpenForms.Cast(Of Form)().ToList()
                If g IsNot f Then g.Close()
            Next
            f.Close()
            Assert.True(Thrown.Count = 0, String.Join(vbLf, Thrown.Select(Function(x) x.ToString())))
        End Sub

        Private Shared Function Fails(f As frmMain) As Boolean
            Return {f.lblPass_Fail_0, f.lblPass_Fail_1, f.lblPass_Fail_2, f.lblPass_Fail_3, f.lblPass_Fail_4, f.lblPass_Fail_5}.Any(Function(l) l.Visible AndAlso l.Text = "X")
        End Function

        Private Shared Function NewestWordText(t0 As Date) As String
            Dim doc = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").Select(Function(p) New IO.FileInfo(p)).Where(Function(i) i.LastWriteTime >= t0).OrderBy(Function(i) i.LastWriteTime).LastOrDefault()
            Assert.NotNull(doc)
            Return IO.File.ReadAllText(doc.FullName)
        End Function

        ''' <summary>
        ''' W8X31 (A = 5890 mm2, Sx = 450.6e3 mm3, Fy 275), Lb 1 m, Lx = Ly = 3 m, P 100 kN, Mx 20 kNm:
        ''' fa = 16.98 MPa, Fa (y-y) = 131.9, fa/Fa = 0.129 &lt;= 0.15 so H1-3; fbx = 44.38 MPa,
        ''' Fbx = 0.66 Fy = 181.5: 0.129 + 0.245 = 0.37. The typed boxes must reach the check.
        ''' </summary>
        <Fact>
        Public Sub AiscAsdMemberCheckGivesTheHandRatio()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.txtInput_3.Text = "1000"
                f.txtInput_4.Text = "3000"
                f.txtInput_5.Text = "3000"
                f.txtInput_7.Text = "100"
                f.txtInput_8.Text = "20"
                Ui.Pump()
                Assert.Equal("181.5", f.lbl_res_3.Text)
                Assert.Equal("0.37", f.lblCodeCheck_4.Text)
                Assert.False(Fails(f))
                f.txtInput_7.Text = "1000"
                Ui.Pump()
                Assert.True(Fails(f))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>The same W8X31 check with the moment typed as -20 kNm: the ratio takes the size of
        ''' fbx, 0.129 + 0.245 = 0.37, and -200 kNm fails.</summary>
        <Fact>
        Public Sub AiscAsdMemberCheckTakesTheSizeOfANegativeMoment()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.txtInput_3.Text = "1000"
                f.txtInput_4.Text = "3000"
                f.txtInput_5.Text = "3000"
                f.txtInput_7.Text = "100"
                f.txtInput_8.Text = "-20"
                Ui.Pump()
                Assert.Equal("0.37", f.lblCodeCheck_4.Text)
                f.txtInput_8.Text = "-200"
                Ui.Pump()
                Assert.True(Fails(f))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>A tubular goes to API WSD (21st Ed): a small load passes, a huge one fails.</summary>
        <Fact>
        Public Sub TubularIsCheckedToApiWsd()
            Dim f = Start()
            Try
                f.cmdShape_CHS.PerformClick()
                Ui.Pump()
                Assert.True(f.lstSections.Items.Count > 0)
                Assert.True(f.lstSections.Items.Cast(Of Object)().All(Function(s) CStr(s).Contains("HSS6.625") OrElse CStr(s).Contains("HSS10.75")), String.Join("|", f.lstSections.Items.Cast(Of Object)()))
                f.lstSections.SelectedIndex = 0
                f.txtInput_3.Text = "3000"
                f.txtInput_4.Text = "3000"
                f.txtInput_5.Text = "3000"
                f.txtInput_7.Text = "10"
                Ui.Pump()
                Assert.False(Fails(f))
                f.txtInput_7.Text = "5000"
                Ui.Pump()
                Assert.True(Fails(f))
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub SectionDatabaseFiltersUserSectionPlotAndReset()
            Dim f = Start()
            Try
                f.Combo_sect.SelectedIndex = f.Combo_sect.FindStringExact("British")
                Ui.Pump()
                Assert.True(f.lstSections.Items.Count > 0)
                f.cmdShape_RHS.PerformClick()
                Dim items = f.lstSections.Items.Cast(Of Object)().Select(Function(o) o.ToString().Trim()).ToList()
                Assert.NotEmpty(items)
                f.cmdShape_reverse.PerformClick()
                Assert.Equal(items.Last(), f.lstSections.Items(0).ToString().Trim())
                f.cmdShape_C.PerformClick()
                f.cmdShape_All.PerformClick()
                Assert.True(f.lstSections.Items.Count > items.Count)
                f.lstSections.SelectedIndex = 0
                Ui.Pump()
                f.cmdViewSection.PerformClick()
                Assert.NotNull(Opened(Of ValmeTro.frmPlotSection)())
                f.cmdUserSection.PerformClick()
                Ui.Pump()
                Assert.True(ValmeTro.My.MyProject.Forms.frmUserSection.Visible)
                f.txtInput_7.Text = "100"
                f.txtInput_6.Text = "1.33"
                f.cmdReset.PerformClick()
                Ui.Pump()
                Assert.Equal("", f.txtInput_7.Text)
                Assert.Equal("1.0", f.txtInput_6.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub HydroDataAndCalculationDetails()
            Dim f = Start()
            Try
                f.cmdShape_CHS.PerformClick()
                f.lstSections.SelectedIndex = 0
                f.txtInput_7.Text = "100"
                Ui.Pump()
                Dim shown = Ui.Dismissing(Sub() f.cmdHydroData.PerformClick(), DialogResult.Cancel)
                f.cmdMoreData.PerformClick()
                Ui.Pump()
                Dim ed = Opened(Of ValmeTro.frmMainTextEditor)()
                Assert.NotNull(ed)
                Assert.Contains("API", ed.rtbDoc.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub SavedInputOpensAgainFromTheRecentFiles()
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "valmetro_test.cod")
            IO.File.Delete(file)
            Dim f = Start()
            Try
                Pick(f, "W10X49")
                f.txtInput_3.Text = "2000"
                f.txtInput_8.Text = "30"
                Ui.Pump()
                Dim ratio = f.lblCodeCheck_4.Text
                Dim fl = BindingFlags.NonPublic Or BindingFlags.Instance
                GetType(frmMain).GetMethod("SaveData", fl).Invoke(f, {file})
                Dim mru = GetType(frmMain).GetField("_m_MruList", fl).GetValue(f)
                mru.GetType().GetMethod("Add").Invoke(mru, {file})
                Assert.True(IO.File.Exists(file))
                Pick(f, "W8X31")
                f.txtInput_8.Text = "1"
                Ui.Pump()
                Dim item = f.mnuFileM.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text.Contains("valmetro_test.cod"))
                Ui.Dismissing(Sub() item.PerformClick())
                Ui.Pump()
                Assert.Equal("30", f.txtInput_8.Text)
                Assert.Equal(ratio, f.lblCodeCheck_4.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub PrintTheCheck()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.txtInput_8.Text = "20"
                Ui.Pump()
                Dim printed = Ui.Dismissing(Sub() f.mnuPrint.PerformClick())
                Assert.True(printed.Texts.Count >= 1, String.Join("|", printed.Texts))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Single span 6 m, UDL 10 kN/m: wL^2/8 = 45 kNm goes back to Mx.</summary>
        <Fact>
        Public Sub SingleSpanSendsTheMidspanMomentBack()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.cmd_calc_loads.PerformClick()
                Ui.Pump()
                Dim b = Opened(Of frmBeamAnalysisUnits)()
                Assert.NotNull(b)
                b.txt_span.Text = "6"
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b.img_UDL, {EventArgs.Empty})
                b.txt_load_w_1.Text = "10"
                b.txt_dist_l_0.Text = "0"
                b.txt_dist_l_1.Text = "6"
                Ui.Dismissing(Sub() b.cmd_add_load.PerformClick())
                Assert.Equal(45.0, Math.Abs(Val(b.lbl_moment.Text)), 0)
                ' About the minor axis the beam deflects Ixx/Iyy = 45.785/15.442 times as much.
                Dim major = Math.Abs(Val(b.lbl_deflection.Text))
                b.optBendingMinor.Checked = True
                Ui.Pump()
                Assert.Equal(45.785 / 15.442, Math.Abs(Val(b.lbl_deflection.Text)) / major, 1)
                b.cmd_moment_x.PerformClick()
                Ui.Pump()
                Assert.Equal(45.0, Val(f.txtInput_8.Text), 0)
                f.cmdContinuousBeam.PerformClick()
                Ui.Pump()
                Assert.True(Opened(Of frmSpanAnalysis)().Visible)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Continuous beam, one pinned span of 6 m under 10 kN/m: at the cursor x = 1.5 m,
        ''' M = 30 x 1.5 - 10 x 1.5^2 / 2 = 33.75 kNm and V = 30 - 10 x 1.5 = 15 kN; its "Use value"
        ''' buttons send them back to Mx and Vy.</summary>
        <Fact>
        Public Sub ContinuousBeamSendsTheMomentAndShearAtTheCursorBack()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.cmdContinuousBeam.PerformClick()
                Ui.Pump()
                Dim s = Opened(Of frmSpanAnalysis)()
                s.cboSpans.SelectedIndex = 0
                s.txtSpanL1.Text = "6"
                s.chkSectionAll.Checked = True
                s.cmdApplySections.PerformClick()
                Dim fl = BindingFlags.NonPublic Or BindingFlags.Instance
                GetType(Control).GetMethod("OnClick", fl).Invoke(s.picUDL, {EventArgs.Empty})
                s.txt_load_w_0.Text = "10"
                s.txt_dist_l_0.Text = "0"
                s.txt_dist_l_1.Text = "6"
                s.cmdAddLoad.PerformClick()
                s.cmdRunAnalysis.PerformClick()
                Ui.Pump()
                s.hscCursor.Value = 2500
                GetType(ScrollBar).GetMethod("OnScroll", fl).Invoke(s.hscCursor, {New ScrollEventArgs(ScrollEventType.ThumbPosition, 2500)})
                Assert.Equal("33.75", s.lblMomentValue.Text)
                Assert.Equal("15.00", s.lblShearValue.Text)
                s.cmdUseMomentValue.PerformClick()
                s.cmdUseShearValue.PerformClick()
                Ui.Pump()
                Assert.Equal(33.75, Val(f.txtInput_8.Text), 2)
                Assert.Equal(15.0, Val(f.txtInput_10.Text), 2)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Batch: UDL 10 kN/m on 6 m, factor 1.0: M = 10 x 36 / 8 = 45 kNm.</summary>
        <Fact>
        Public Sub BatchCombinationGivesTheHandMoment()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.cmdBatchAnalysis.PerformClick()
                Ui.Pump()
                Dim b = Opened(Of frmBatchAnalysis)()
                b.txt_span.Text = "6"
                b.grdLoads.Rows.Add("L1", "dead", "0", "0", "U", "10", "0", "", "6")
                ' A second basic load, a full-span UDL typed as the instructions allow: a = 0, b blank.
                b.grdLoads.Rows.Add("L2", "live", "0", "0", "U", "5", "0", "", "")
                Ui.Dismissing(Sub() b.cmdSaveBasicLoads.PerformClick())
                b.tabLoading.SelectedIndex = 1
                Ui.Pump()
                b.grdLoadCombs.Rows.Add("C1", "1.0", "L1", "1.0")
                Ui.Dismissing(Sub() b.cmdRunAnalyses.PerformClick())
                Ui.Pump()
                Assert.True(b.grdResults.Rows.Count > 0, String.Join("|", b.lstErrors.Items.Cast(Of Object)()) & String.Join("|", b.lstWarnings.Items.Cast(Of Object)()))
                Assert.Equal(45.0, Math.Abs(Val(b.grdResults.Rows(0).Cells(2).Value)), 1)
                Dim printed = Ui.Dismissing(Sub() b.mnuPrint.PerformClick())
                Assert.True(printed.Texts.Count >= 1, String.Join("|", printed.Texts))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Batch: two basic loads whose IDs differ only in case and a trailing space are
        ''' refused with a message, and the loads are not applied.</summary>
        <Fact>
        Public Sub BatchRepeatedLoadIdIsReportedNotRaised()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.cmdBatchAnalysis.PerformClick()
                Ui.Pump()
                Dim b = Opened(Of frmBatchAnalysis)()
                b.txt_span.Text = "6"
                b.grdLoads.Rows.Add("L1", "dead", "0", "0", "U", "10", "0", "", "6")
                b.grdLoads.Rows.Add("l1 ", "live", "0", "0", "U", "5", "0", "", "6")
                Ui.Dismissing(Sub() b.cmdSaveBasicLoads.PerformClick())
                Assert.Contains("Row 2. Load ID is repeated", b.lstErrors.Items.Cast(Of Object)().Select(Function(o) o.ToString()))
                Assert.Equal(0, b.lstBasicLoads.Items.Count)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Batch: a combination whose first load is an axial-only row (type U, w1 0)
        ''' still applies the UDL 10 kN/m on 6 m after it: M = 10 x 36 / 8 = 45 kNm.</summary>
        <Fact>
        Public Sub BatchCombinationKeepsTheLoadsAfterAZeroLoad()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.cmdBatchAnalysis.PerformClick()
                Ui.Pump()
                Dim b = Opened(Of frmBatchAnalysis)()
                b.txt_span.Text = "6"
                b.grdLoads.Rows.Add("L0", "axial", "10", "0", "U", "0", "0", "", "6")
                b.grdLoads.Rows.Add("L1", "dead", "0", "0", "U", "10", "0", "", "6")
                Ui.Dismissing(Sub() b.cmdSaveBasicLoads.PerformClick())
                b.tabLoading.SelectedIndex = 1
                Ui.Pump()
                b.grdLoadCombs.Rows.Add("C1", "1.0", "L0", "1.0")
                b.grdLoadCombs.Rows.Add("", "", "L1", "1.0")
                Ui.Dismissing(Sub() b.cmdRunAnalyses.PerformClick())
                Ui.Pump()
                Assert.True(b.grdResults.Rows.Count > 0, String.Join("|", b.lstErrors.Items.Cast(Of Object)()) & String.Join("|", b.lstWarnings.Items.Cast(Of Object)()))
                Assert.Equal(45.0, Math.Abs(Val(b.grdResults.Rows(0).Cells(2).Value)), 1)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub AngleSectionRunsAndShowsDetails()
            Dim f = Start()
            Try
                f.mnuAngleSection.PerformClick()
                Ui.Pump()
                Dim a = ValmeTro.My.MyProject.Forms.frmAngleSection
                Assert.True(a.lstSections.Items.Count > 0)
                a.lstGrade.SelectedIndex = a.lstGrade.Items.Count - 1
                Ui.Pump()
                Dim run = Ui.Dismissing(Sub() a.cmdRun.PerformClick())
                a.cmdViewCalcs.PerformClick()
                Ui.Pump()
                Dim ed = Opened(Of ValmeTro.frmMainTextEditor)()
                Assert.NotNull(ed)
                Assert.NotEqual("", ed.rtbDoc.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub WebCrushingAndAbout()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.mnuWebLoads.PerformClick()
                Ui.Pump()
                Assert.True(ValmeTro.My.MyProject.Forms.frmAISCwebCrushing.Visible)
                Dim about = Ui.Dismissing(Sub() f.mnuHelpAbout.PerformClick())
                Assert.Contains(about.Texts, Function(t) t.StartsWith("About"))
            Finally
                CloseAll(f)
            End Try
        End Sub
    End Class
End Namespace
