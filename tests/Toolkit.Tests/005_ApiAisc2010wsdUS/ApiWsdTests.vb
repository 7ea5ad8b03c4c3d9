Imports System.Reflection
Imports Xunit
Imports ApiAisc2010wsdUS

Namespace ApiWsd

    ''' <summary>The ASD twin of 004: its own main form (the default instance the start shows)
    ''' driving 004's forms, linked into this program.</summary>
    <Collection("API AISC 2010")>
    Public Class ApiWsdTests
        Private Shared ReadOnly Thrown As New List(Of Exception)
        Private Shared mHooked As Boolean

        Private Shared Function Start() As frmMain
            If Not mHooked Then
                AddHandler Application.ThreadException, Sub(s, e) Thrown.Add(e.Exception)
                mHooked = True
            End If
            Thrown.Clear()
            Environment.CurrentDirectory = Ui.BinDir
            Dim f As frmMain = ApiAisc2010wsdUS.My.MyProject.Forms.frmMain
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
        ''' W8X31, A36, ASD, fully braced: Mn/Omega = 36 x 30.4 / 1.67 = 655.3 kip-in = 54.61 kip-ft,
        ''' so Mx = 27.31 kip-ft gives H1-1b ratio 0.50 and 60 kip-ft fails.
        ''' </summary>
        <Fact>
        Public Sub AiscAsdMemberCheckGivesTheHandRatio()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.txtInput_3.Text = "0"
                f.txtInput_8.Text = "27.31"
                Ui.Pump()
                Assert.Equal("0.50", f.lblCodeCheck_4.Text)
                Assert.False(Fails(f))
                f.txtInput_8.Text = "60"
                Ui.Pump()
                Assert.True(Fails(f))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>
        ''' W8X31, A36, My = 20 kip-ft alone: fby = 240 / 9.27 = 25.9 ksi, so the largest stress over
        ''' Fy is 0.72 (the minor-axis stress was left out of it, giving 0.00).
        ''' </summary>
        <Fact>
        Public Sub MinorAxisMomentReachesTheMaxStress()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.txtInput_3.Text = "0"
                f.txtInput_8.Text = "0"
                f.txtInput_9.Text = "20"
                Ui.Pump()
                Assert.EndsWith("0.72", f.lblYieldRatioMax.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>A tubular goes to API WSD (cApiWsdUnits): small load passes, a huge one fails.</summary>
        <Fact>
        Public Sub ApiWsdTubularCheckPassesAndFails()
            Dim f = Start()
            Try
                f.cmdShape_CHS.PerformClick()
                f.lstSections.SelectedIndex = f.lstSections.Items.Count - 1
                Ui.Pump()
                f.txtInput_4.Text = "10"
                f.txtInput_5.Text = "10"
                f.txtInput_7.Text = "20"
                Ui.Pump()
                Assert.False(Fails(f))
                f.txtInput_7.Text = "5000"
                Ui.Pump()
                Assert.True(Fails(f))
                f.cmdMoreData.PerformClick()
                Assert.Contains("API", Opened(Of ApiAisc2010wsdUS.frmCodeData)().txtData.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub ShapeFiltersAndReverseOrder()
            Dim f = Start()
            Try
                f.cmdShape_RHS.PerformClick()
                Dim items = f.lstSections.Items.Cast(Of Object)().Select(Function(o) o.ToString().Trim()).ToList()
                Assert.NotEmpty(items)
                Assert.All(items, Sub(s) Assert.StartsWith("HSS", s))
                f.cmdShape_reverse.PerformClick()
                Assert.Equal(items.Last(), f.lstSections.Items(0).ToString().Trim())
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>
        ''' Hydro data Applied (the dialog's own button) reach the tube check, which switches to the
        ''' hydrostatic 3.3.4 forms, and the main form is usable again.
        ''' </summary>
        <Fact>
        Public Sub HydroDataReachTheTubeCheck()
            Dim f = Start()
            Try
                f.cmdShape_CHS.PerformClick()
                f.lstSections.SelectedIndex = f.lstSections.Items.Count - 1
                f.txtInput_4.Text = "10"
                f.txtInput_5.Text = "10"
                f.txtInput_7.Text = "100"
                f.optHydro_0.Checked = True
                Ui.Pump()
                Assert.Contains("Hydro data not loaded", f.lstErrors.Items.Cast(Of Object)().Select(Function(o) CStr(o)))
                Dim done As Boolean
                Ui.Dismissing(Function()
                                  f.cmdHydroData.PerformClick()
                                  Return Nothing
                              End Function, answerFor:=
                    Function(d)
                        Dim h = TryCast(d, frmHydroData)
                        If h Is Nothing Then Return DialogResult.OK
                        If Not done Then
                            done = True
                            h.BeginInvoke(New Action(Sub()
                                                         h.txtInput_0.Text = "300"
                                                         h.txtInput_1.Text = "250"
                                                         h.txtInput_2.Text = "30"
                                                         h.txtInput_3.Text = "400"
                                                         h.cmdApplyData.PerformClick()
                                                     End Sub))
                        End If
                        Return DialogResult.None
                    End Function)
                Ui.Pump()
                Assert.True(f.Enabled)
                Assert.Equal("(3.3.4-1)", f.lblCodeCheck_5.Text)
                Assert.DoesNotContain("Hydro data not loaded", f.lstErrors.Items.Cast(Of Object)().Select(Function(o) CStr(o)))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>
        ''' HSS10.75X.500 with the hydro check and Mx = 70 kip-ft alone: (3.3.3-1) sums to 1.25 while
        ''' (3.3.4-1) is 0.87 and (3.3.4-2) 0.10, so the screen fails it and the printed sheet must say
        ''' "Section fails" (it said O.K.), with its moments labelled kip-ft (they were kN-m).
        ''' </summary>
        <Fact>
        Public Sub HydroPrintedVerdictCountsEverySum()
            Dim f = Start()
            Try
                f.cmdShape_CHS.PerformClick()
                f.lstSections.SelectedIndex = f.lstSections.FindStringExact("_HSS10.75X.500")
                f.txtInput_4.Text = "10"
                f.txtInput_5.Text = "10"
                f.txtInput_7.Text = "0"
                f.txtInput_8.Text = "70"
                f.optHydro_0.Checked = True
                Ui.Pump()
                Dim done As Boolean
                Ui.Dismissing(Function()
                                  f.cmdHydroData.PerformClick()
                                  Return Nothing
                              End Function, answerFor:=
                    Function(d)
                        Dim h = TryCast(d, frmHydroData)
                        If h Is Nothing Then Return DialogResult.OK
                        If Not done Then
                            done = True
                            h.BeginInvoke(New Action(Sub()
                                                         h.txtInput_0.Text = "300"
                                                         h.txtInput_1.Text = "250"
                                                         h.txtInput_2.Text = "30"
                                                         h.txtInput_3.Text = "400"
                                                         h.cmdApplyData.PerformClick()
                                                     End Sub))
                        End If
                        Return DialogResult.None
                    End Function)
                Ui.Pump()
                Assert.Equal("1.25", f.lblCodeCheck_4.Text)
                Assert.Equal("0.87", f.lblCodeCheck_9.Text)
                Assert.True(Fails(f))
                Dim before = Frame2DUi.Pdfs()
                Ui.Dismissing(Function()
                                  f.mnuPrint.PerformClick()
                                  Return Nothing
                              End Function, DialogResult.OK, AddressOf Frame2DUi.PressPrint)
                Dim text = Frame2DUi.PdfText(Frame2DUi.NewPdfs(before))
                Assert.Contains("Section fails", text)
                Assert.Matches("Mb\(y-y\) = [\d,]+\s+kip-ft", text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Single span (modal) 20 ft, UDL 2 kip/ft: wL^2/8 = 100 kip-ft comes back.</summary>
        <Fact>
        Public Sub SingleSpanSendsTheMidspanMomentBack()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                Dim moment As String = ""
                Ui.Dismissing(Function()
                                  f.cmd_calc_loads.PerformClick()
                                  Return Nothing
                              End Function, answerFor:=
                    Function(d)
                        Dim b = TryCast(d, frmBeamAnalysisUnits)
                        If b Is Nothing Then Return DialogResult.OK
                        b.txt_span.Text = "20"
                        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b.img_UDL, {EventArgs.Empty})
                        b.txt_load_w_1.Text = "2"
                        b.txt_dist_l_0.Text = "0"
                        b.txt_dist_l_1.Text = "20"
                        b.cmd_add_load.PerformClick()
                        moment = b.lbl_moment.Text
                        b.cmd_moment_x.PerformClick()
                        Return DialogResult.OK
                    End Function)
                Ui.Pump()
                Assert.Equal(100.0, Math.Abs(Val(moment)), 0)
                Assert.Equal(100.0, Val(f.txtInput_8.Text), 0)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>W8X31, 20 ft, 2 kip/ft plus 10 kip at mid-span: 5wL^4/384EI + PL^3/48EI = 3.16 in.</summary>
        <Fact>
        Public Sub SingleSpanDeflectionInInches()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                Dim deflection As String = ""
                Ui.Dismissing(Function()
                                  f.cmd_calc_loads.PerformClick()
                                  Return Nothing
                              End Function, answerFor:=
                    Function(d)
                        Dim b = TryCast(d, frmBeamAnalysisUnits)
                        If b Is Nothing Then Return DialogResult.OK
                        Dim click = GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
                        b.txt_span.Text = "20"
                        click.Invoke(b.img_UDL, {EventArgs.Empty})
                        b.txt_load_w_1.Text = "2"
                        b.txt_dist_l_0.Text = "0"
                        b.txt_dist_l_1.Text = "20"
                        b.cmd_add_load.PerformClick()
                        click.Invoke(b.img_point_load, {EventArgs.Empty})
                        b.txt_load_w_1.Text = "10"
                        b.txt_dist_l_0.Text = "10"
                        b.cmd_add_load.PerformClick()
                        deflection = b.lbl_dist.Text & " " & b.lbl_deflection.Text
                        Return DialogResult.OK
                    End Function)
                Assert.Equal("10.00", deflection.Split(" "c)(0))
                Assert.Equal(3.16, Math.Abs(Val(deflection.Split(" "c)(1))), 2)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Batch in ASD: UDL 10 kN/m on 6 m, factor 1.0: M = 10 x 36 / 8 = 45 kNm.</summary>
        <Fact>
        Public Sub BatchAsdCombinationGivesTheHandMoment()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.cmdBatchAnalysis.PerformClick()
                Ui.Pump()
                Dim b = Opened(Of frmBatchAnalysis)()
                b.txt_span.Text = "6"
                b.grdLoads.Rows.Add("L1", "dead", "0", "0", "U", "10", "0", "", "6")
                Ui.Dismissing(Sub() b.cmdSaveBasicLoads.PerformClick())
                b.tabLoading.SelectedIndex = 1
                Ui.Pump()
                b.grdLoadCombs.Rows.Add("C1", "L1", "1.0")
                Ui.Dismissing(Sub() b.cmdRunAnalyses.PerformClick())
                Ui.Pump()
                Assert.True(b.grdResults.Rows.Count > 0, String.Join("|", b.lstErrors.Items.Cast(Of Object)()))
                Assert.Equal(45.0, Math.Abs(Val(b.grdResults.Rows(0).Cells(2).Value)), 1)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub ContinuousBeamFormStarts()
            Dim f = Start()
            Try
                f.cmdContinuousBeam.PerformClick()
                Ui.Pump()
                Assert.True(Opened(Of frmSpanAnalysis)().Visible)
                ' "Use value" is there to send the moment or shear at the cursor back.
                Assert.True(Opened(Of frmSpanAnalysis)().cmdUseMomentValue.Visible)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub SavedInputOpensAgainFromTheRecentFiles()
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "api_wsd_test.cod")
            IO.File.Delete(file)
            Dim f = Start()
            Try
                Pick(f, "W10X49")
                f.txtInput_3.Text = "0"
                f.txtInput_8.Text = "30"
                Ui.Pump()
                Dim ratio = f.lblCodeCheck_4.Text
                ' Mono's save dialog cannot be answered here: the save runs as File/Save does after
                ' the dialog (SaveData, then the file joins the recent list).
                Dim fl = BindingFlags.NonPublic Or BindingFlags.Instance
                GetType(frmMain).GetMethod("SaveData", fl).Invoke(f, {file})
                Dim mru = GetType(frmMain).GetField("_m_MruList", fl).GetValue(f)
                mru.GetType().GetMethod("Add").Invoke(mru, {file})
                Assert.True(IO.File.Exists(file))
                Pick(f, "W8X31")
                f.txtInput_8.Text = "1"
                Ui.Pump()
                Dim item = f.mnuFileM.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text.Contains("api_wsd_test.cod"))
                Ui.Dismissing(Sub() item.PerformClick())
                Ui.Pump()
                Assert.Equal("30", f.txtInput_8.Text)
                Assert.Equal(ratio, f.lblCodeCheck_4.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub PrintAndWordReportTheCheck()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.txtInput_3.Text = "0"
                f.txtInput_8.Text = "27.31"
                Ui.Pump()
                Dim printed = Ui.Dismissing(Sub() f.mnuPrint.PerformClick())
                Assert.True(printed.Texts.Count >= 2, String.Join("|", printed.Texts))
                Dim t0 = Now.AddSeconds(-1)
                Ui.Dismissing(Sub() f.mnuPrintWord.PerformClick())
                Assert.Contains("ASD", NewestWordText(t0))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Omega.b set to 3.34 halves the ASD bending strength: 0.50 becomes 1.00.</summary>
        <Fact>
        Public Sub OmegaFactorsReachTheCheck()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.txtInput_3.Text = "0"
                f.txtInput_8.Text = "27.31"
                Ui.Pump()
                f.mnuFactors.PerformClick()
                Ui.Pump()
                Dim p = Opened(Of frmAISC360_phi_omega)()
                p.txtOmega_b.Text = "3.34"
                Ui.Dismissing(Sub() p.cmdApply.PerformClick())
                Ui.Pump()
                Assert.Equal("1.00", f.lblCodeCheck_4.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub ToolMenusOpenTheSharedScreens()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.mnuWebLoads.PerformClick()
                Assert.Equal("W8X31", ApiAisc2010wsdUS.My.MyProject.Forms.frmAISCwebCrushing.lblSection.Text)
                f.mnuAngleSection.PerformClick()
                Assert.NotNull(Opened(Of frmAISC_360_angle)())
                f.mnuTeeSection.PerformClick()
                Assert.NotNull(Opened(Of ApiAisc2010wsdUS.frmAISC360_Tee)())
                f.mnuConvertUnits.PerformClick()
                Assert.True(ApiAisc2010wsdUS.My.MyProject.Forms.frm_convert_units.Visible)
                Dim about = Ui.Dismissing(Sub() f.mnuHelpAbout.PerformClick())
                Assert.Contains(about.Texts, Function(t) t.StartsWith("About"))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>API 22nd Ed joint punching (the 006 form, reached from this program's menu); its Help,
        ''' About shows this program's version.</summary>
        <Fact>
        Public Sub JointPunchingFormOpensFromTheMenu()
            Dim f = Start()
            Try
                f.mnuAPIpunch_2007.PerformClick()
                Ui.Pump()
                Assert.True(ApiAisc2010wsdUS.My.MyProject.Forms.frmApiPunchWSD_2014.Visible)
                Dim shown As String = ""
                Ui.Dismissing(Function()
                                  ApiAisc2010wsdUS.My.MyProject.Forms.frmApiPunchWSD_2014.mnuHelpAbout.PerformClick()
                                  Return Nothing
                              End Function, answerFor:=
                    Function(d)
                        Dim a = TryCast(d, ApiAisc2010wsdUS.frmAbout)
                        If a IsNot Nothing Then shown = a.lblApp.Text & " | " & a.lblVersion.Text
                        Return DialogResult.OK
                    End Function)
                Assert.Equal("API RP2A WSD 22nd Ed 2014, Joint Punching | Version  " & f.AppVersion & " - " & f.AppVersionDate, shown)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>A tubular checked in metric units: its calculation sheet gives the axial safety
        ''' factor SFx (5/3 to 23/12, no unit) as it is; it was scaled by ksi to MPa, about 11.5 to 13.2.</summary>
        <Fact>
        Public Sub MetricTubeCheckShowsItsSafetyFactorUnscaled()
            Dim f = Start()
            Try
                f.optUnits_1.Checked = True
                f.cmdShape_CHS.PerformClick()
                f.lstSections.SelectedIndex = f.lstSections.Items.Count - 1
                f.txtInput_4.Text = "3"
                f.txtInput_5.Text = "3"
                f.txtInput_7.Text = "20"
                Ui.Pump()
                f.cmdMoreData.PerformClick()
                Assert.Matches("SFx for \(3\.3\.4-3\) = 1\.\d\d\r?\n", Opened(Of ApiAisc2010wsdUS.frmCodeData)().txtData.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub
    End Class
End Namespace
