Imports System.Reflection
Imports Xunit
Imports ApiAisc2010lrfdUS

Namespace ApiLrfd

    ''' <summary>Helpers: the main form as the start shows it (the default instance, which Main and
    ''' the other forms write to), with the section databases in the current folder.</summary>
    Friend Module Lrfd
        ''' <summary>Exceptions a form's event raised that WinForms would only report.</summary>
        Friend ReadOnly Thrown As New List(Of Exception)
        Private mHooked As Boolean

        Friend Function Start() As frmMain
            If Not mHooked Then
                AddHandler Application.ThreadException, Sub(s, e) Thrown.Add(e.Exception)
                mHooked = True
            End If
            Thrown.Clear()
            Environment.CurrentDirectory = Ui.BinDir
            Dim f As frmMain = ApiAisc2010lrfdUS.My.MyProject.Forms.frmMain
            f.Show()
            Ui.Pump()
            Return f
        End Function

        Friend Sub Pick(f As frmMain, id As String)
            f.cmdShape_All.PerformClick()
            Dim i = f.lstSections.FindStringExact(id)
            Assert.True(i >= 0, id & " not listed")
            f.lstSections.SelectedIndex = i
            Ui.Pump()
        End Sub

        Friend Function Opened(Of T As Form)() As T
            Return Application.OpenForms.OfType(Of T)().LastOrDefault()
        End Function

        Friend Sub CloseAll(f As Form)
            For Each g In Application.OpenForms.Cast(Of Form)().ToList()
                If g IsNot f Then g.Close()
            Next
            f.Close()
            Assert.True(Thrown.Count = 0, String.Join(vbLf, Thrown.Select(Function(x) x.ToString())))
        End Sub

        ''' <summary>Answers Mono's file dialog as a user does: types the name and presses Open/Save.</summary>
        Friend Function Typing(path As String) As Func(Of Form, DialogResult)
            Return Function(frm)
                       Dim all = Every(frm).ToList()
                       Dim box = all.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso Not c.GetType().Name.Contains("Dir"))
                       Dim ok = all.OfType(Of Button)().FirstOrDefault(Function(b) {"Open", "Save"}.Contains(b.Text.Replace("&", "")))
                       If box Is Nothing OrElse ok Is Nothing Then Return DialogResult.OK
                       box.Text = path
                       ok.PerformClick()
                       Return frm.DialogResult
                   End Function
        End Function

        Private Iterator Function Every(c As Control) As IEnumerable(Of Control)
            For Each k As Control In c.Controls
                Yield k
                For Each kk In Every(k)
                    Yield kk
                Next
            Next
        End Function

        Friend Function Answering(job As Action, path As String) As Ui.Answered
            Return Ui.Dismissing(Function()
                              job()
                              Return Nothing
                          End Function, answerFor:=Typing(path))
        End Function

        ''' <summary>A picture box has no PerformClick: raise its Click as a mouse click would.</summary>
        Friend Sub ClickPicture(p As Control)
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p, {EventArgs.Empty})
        End Sub

        ''' <summary>Runs job; the dialog of type T that it opens is worked by work (which presses the
        ''' dialog's own buttons), every other window is answered OK.</summary>
        Friend Function Driving(Of T As Form)(job As Action, work As Action(Of T)) As Ui.Answered
            Dim done As New HashSet(Of Form)
            Return Ui.Dismissing(Function()
                                     job()
                                     Return Nothing
                                 End Function, answerFor:=Function(d)
                                                              If Not TypeOf d Is T Then Return DialogResult.OK
                                                              If done.Add(d) Then d.BeginInvoke(New Action(Sub() work(CType(d, T))))
                                                              Return DialogResult.None
                                                          End Function)
        End Function

        ''' <summary>The continuous beam opened from the main form: two 10 ft spans of W8X31, 2 kip/ft
        ''' on both, analysed (support moment wL^2/8 = 25 kip-ft, span moment 9wL^2/128 = 14.06).</summary>
        Friend Function TwoSpanBeam(f As frmMain) As frmSpanAnalysis
            f.cmdContinuousBeam.PerformClick()
            Ui.Pump()
            Dim b = Opened(Of frmSpanAnalysis)()
            b.cboSpans.Text = "2"
            b.txtSpanL1.Text = "10"
            b.txtSpanL2.Text = "10"
            b.cboSections.SelectedIndex = b.cboSections.FindStringExact("W8X31")
            b.chkSectionAll.Checked = True
            b.cmdApplySections.PerformClick()
            For Each spanTab In {0, 1}
                b.tabSpanLoads.SelectedIndex = spanTab
                ClickPicture(b.picUDL)
                b.txt_load_w_0.Text = "2"
                b.txt_dist_l_0.Text = "0"
                b.txt_dist_l_1.Text = "10"
                b.cmdAddLoad.PerformClick()
            Next
            Ui.Dismissing(Sub() b.cmdRunAnalysis.PerformClick())
            Return b
        End Function

        Friend Function Fails(f As frmMain) As Boolean
            Return {f.lblPass_Fail_0, f.lblPass_Fail_1, f.lblPass_Fail_2, f.lblPass_Fail_3, f.lblPass_Fail_4, f.lblPass_Fail_5}.Any(Function(l) l.Visible AndAlso l.Text = "X")
        End Function
    End Module

    <Collection("API AISC 2010")>
    Public Class ApiLrfdMainTests

        ''' <summary>
        ''' W8X31, A36, LRFD, fully braced: phi.Mnx = 0.9 x 36 ksi x 30.4 in3 = 984.96 kip-in = 82.08
        ''' kip-ft, so Mux = 41.04 kip-ft gives H1-1b ratio 0.50 (pass) and 100 kip-ft fails.
        ''' </summary>
        <Fact>
        Public Sub AiscMemberCheckGivesTheHandRatio()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.txtInput_3.Text = "0"
                f.txtInput_8.Text = "41.04"
                Ui.Pump()
                Assert.Equal("0.50", f.lblCodeCheck_4.Text)
                Assert.False(Fails(f))
                f.txtInput_8.Text = "100"
                Ui.Pump()
                Assert.True(Fails(f))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>A tubular goes to API RP2A-LRFD: a small axial load passes, a huge one fails.</summary>
        <Fact>
        Public Sub ApiTubularCheckPassesAndFails()
            Dim f = Start()
            Try
                f.cmdShape_CHS.PerformClick()
                f.lstSections.SelectedIndex = f.lstSections.Items.Count - 1
                Ui.Pump()
                f.txtInput_4.Text = "10"
                f.txtInput_5.Text = "10"
                f.txtInput_7.Text = "20"
                Ui.Pump()
                Dim text = String.Join(" ", {f.lblCodeCheck_0, f.lblCodeCheck_1, f.lblCodeCheck_2, f.lblCodeCheck_3, f.lblCodeCheck_4}.Select(Function(l) l.Text))
                Assert.Contains("D", text)
                Assert.False(Fails(f), text)
                f.txtInput_7.Text = "5000"
                Ui.Pump()
                Assert.True(Fails(f))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>W8X31 fully braced, as above: phi.Mnx = 82.08 kip-ft shows alike in the Chapter F
        ''' results and in the capacities.</summary>
        <Fact>
        Public Sub AiscMomentCapacityShowsInKipFeetInBothPanels()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.txtInput_3.Text = "0"
                f.txtInput_8.Text = "41.04"
                Ui.Pump()
                Assert.Equal("82.1", f.lbl_Mx_dat.Text)
                Assert.Equal("82.1", f.lbl_res_3.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>A tubular bent, with no axial load, by exactly the phi.Mnx it shows reaches a
        ''' (D.3.2-2) bending ratio of 1.00: the ratio takes fb = M / elastic modulus against phi.Fbn.</summary>
        <Fact>
        Public Sub ApiTubularBentByItsShownCapacityGivesARatioOfOne()
            Dim f = Start()
            Try
                f.cmdShape_CHS.PerformClick()
                f.lstSections.SelectedIndex = f.lstSections.Items.Count - 1
                Ui.Pump()
                f.txtInput_7.Text = "0"
                f.txtInput_8.Text = "10"
                Ui.Pump()
                f.txtInput_8.Text = f.lbl_Mx_dat.Text.Replace(",", "")
                Ui.Pump()
                Assert.Equal("1.00", f.lblCodeCheck_9.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>The Word report of a tubular check gives Mx in kip-ft as typed.</summary>
        <Fact>
        Public Sub ApiTubularWordReportGivesTheMomentAsTyped()
            Dim f = Start()
            Try
                f.cmdShape_CHS.PerformClick()
                f.lstSections.SelectedIndex = f.lstSections.Items.Count - 1
                Ui.Pump()
                f.txtInput_7.Text = "10"
                f.txtInput_8.Text = "10"
                Ui.Pump()
                Dim t0 = Now.AddSeconds(-1)
                Ui.Dismissing(Sub() f.mnuPrintWord.PerformClick())
                Dim doc = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").Select(Function(p) New IO.FileInfo(p)).Where(Function(i) i.LastWriteTime >= t0).OrderBy(Function(i) i.LastWriteTime).LastOrDefault()
                Assert.NotNull(doc)
                Assert.Contains("Moment x-x (Mx) = 10.00", IO.File.ReadAllText(doc.FullName))
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub ShapeFiltersPropertiesPlotAndUserSection()
            Dim f = Start()
            Try
                f.cmdShape_I.PerformClick()
                Dim items = f.lstSections.Items.Cast(Of Object)().Select(Function(o) o.ToString().Trim()).ToList()
                Assert.NotEmpty(items)
                Assert.All(items, Sub(s) Assert.StartsWith("W", s))
                f.cmdShape_reverse.PerformClick()
                Assert.Equal(items.Last(), f.lstSections.Items(0).ToString().Trim())
                f.lstSections.SelectedIndex = 0
                Ui.Pump()
                f.cmdViewSection.PerformClick()
                Assert.Equal(items.Last(), Opened(Of ApiAisc2010lrfdUS.frmPlotSection)().Text.Trim())
                f.cmdUserSection.PerformClick()
                Assert.True(ApiAisc2010lrfdUS.My.MyProject.Forms.frmUserSection.Visible)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub CalculationDetailsListTheGoverningCheck()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.txtInput_3.Text = "0"
                f.txtInput_8.Text = "41.04"
                Ui.Pump()
                f.cmdMoreData.PerformClick()
                Assert.Contains("Chapter F", Opened(Of ApiAisc2010lrfdUS.frmCodeData)().txtData.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Hydrostatic pressure on a deep tubular adds hoop stress: the check changes.</summary>
        <Fact>
        Public Sub HydroDataReachTheTubularCheck()
            Dim f = Start()
            Try
                f.cmdShape_CHS.PerformClick()
                f.lstSections.SelectedIndex = f.lstSections.Items.Count - 1
                f.txtInput_4.Text = "10"
                f.txtInput_5.Text = "10"
                f.txtInput_7.Text = "100"
                Ui.Pump()
                Dim before = f.lblCodeCheck_4.Text & f.lblCodeCheck_9.Text & f.lblCodeCheck_14.Text
                f.optHydro_0.Checked = True
                Ui.Pump()
                Dim shown = Ui.Dismissing(Function()
                                              f.cmdHydroData.PerformClick()
                                              Return Nothing
                                          End Function, answerFor:=
                    Function(d)
                        Dim h = TryCast(d, frmHydroData)
                        If h Is Nothing Then Return DialogResult.OK
                        h.txtInput_0.Text = "300"
                        h.txtInput_1.Text = "250"
                        h.txtInput_2.Text = "30"
                        h.txtInput_3.Text = "400"
                        h.cmdApplyData.PerformClick()
                        Return DialogResult.OK
                    End Function)
                Ui.Pump()
                Dim after = f.lblCodeCheck_4.Text & f.lblCodeCheck_9.Text & f.lblCodeCheck_14.Text
                Assert.NotEqual(before, after)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>
        ''' The hydro dialog's own Cancel and Apply give the main form back (usable, not greyed), and
        ''' after Apply the tubular check shows the hydrostatic forms (D.3.2-2/-3).
        ''' </summary>
        <Fact>
        Public Sub HydroDialogButtonsGiveTheMainFormBack()
            Dim f = Start()
            Try
                f.cmdShape_CHS.PerformClick()
                f.lstSections.SelectedIndex = f.lstSections.Items.Count - 1
                f.txtInput_4.Text = "10"
                f.txtInput_5.Text = "10"
                f.txtInput_7.Text = "100"
                Ui.Pump()
                Driving(Of frmHydroData)(Sub() f.cmdHydroData.PerformClick(), Sub(d) d.cmdCancel.PerformClick())
                Ui.Pump()
                Assert.True(f.Enabled)
                Driving(Of frmHydroData)(Sub() f.cmdHydroData.PerformClick(),
                                         Sub(d)
                                             d.txtInput_0.Text = "300"
                                             d.txtInput_1.Text = "250"
                                             d.txtInput_2.Text = "30"
                                             d.txtInput_3.Text = "400"
                                             d.cmdApplyData.PerformClick()
                                         End Sub)
                Ui.Pump()
                Assert.True(f.Enabled)
                Assert.Equal("(D.3.2-2), fc = fac + 0.5fh.", f.lblCodeCheck_5.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Single span 20 ft, UDL 2 kip/ft: M = wL^2/8 = 100 kip-ft goes back to the main form.</summary>
        <Fact>
        Public Sub SingleSpanSendsTheMidspanMomentBack()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.cmd_calc_loads.PerformClick()
                Ui.Pump()
                Dim b = Opened(Of frmBeamAnalysisUnits)()
                b.txt_span.Text = "20"
                ClickPicture(b.img_UDL)
                b.txt_load_w_1.Text = "2"
                b.txt_dist_l_0.Text = "0"
                b.txt_dist_l_1.Text = "20"
                Ui.Dismissing(Sub() b.cmd_add_load.PerformClick())
                Ui.Pump()
                Assert.Equal(100.0, Math.Abs(Val(b.lbl_moment.Text)), 0)
                b.cmd_moment_x.PerformClick()
                Ui.Pump()
                Assert.Equal(100.0, Val(f.txtInput_8.Text), 0)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Single span 10 ft, UDL 1 kip/ft, moments plotted on the compression side: the
        ''' mid-span moment reads -wL^2/8 = -12.5 kip-ft, and still does after the full report is
        ''' printed.</summary>
        <Fact>
        Public Sub NegativeMomentConventionKeptAfterPrinting()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.cmd_calc_loads.PerformClick()
                Ui.Pump()
                Dim b = Opened(Of frmBeamAnalysisUnits)()
                b.txt_span.Text = "10"
                ClickPicture(b.img_UDL)
                b.txt_load_w_1.Text = "1"
                b.txt_dist_l_0.Text = "0"
                b.txt_dist_l_1.Text = "10"
                Ui.Dismissing(Sub() b.cmd_add_load.PerformClick())
                Ui.Dismissing(Sub() b.mnuBMplot_1.PerformClick())
                Ui.Pump()
                Dim mid = b.hsc_cursor.Value
                Assert.Equal("-12.5", b.lbl_moment.Text)
                Driving(Of frmCalcSheetData)(Sub() b.mnuFullPrint.PerformClick(), Sub(d) d.cmd_print.PerformClick())
                Ui.Pump()
                b.hsc_cursor.Value = 1
                b.hsc_cursor.Value = mid
                Assert.Equal("-12.5", b.lbl_moment.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>The cursor over the middle support and "Use value": the continuous beam's moment,
        ''' wL^2/8 = 25 kip-ft, goes to the main form.</summary>
        <Fact>
        Public Sub ContinuousBeamSendsTheMomentAtTheCursorBack()
            Dim f = Start()
            Try
                Dim b = TwoSpanBeam(f)
                Assert.Equal("-ve M = -25.00", b.lblMaxM1.Text)
                GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b.hscCursor, {New ScrollEventArgs(ScrollEventType.ThumbPosition, 5000)})
                Assert.Equal(25.0, Math.Abs(Val(b.lblMomentValue.Text)), 1)
                b.cmdUseMomentValue.PerformClick()
                Ui.Pump()
                Assert.Equal(25.0, Math.Abs(Val(f.txtInput_8.Text)), 1)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>A UDL reaching past its 10 ft span is refused: the error shows and the span's
        ''' load grid keeps only the loads it had, so the run gives the same moments.</summary>
        <Fact>
        Public Sub ContinuousBeamRefusesALoadBeyondItsSpan()
            Dim f = Start()
            Try
                Dim b = TwoSpanBeam(f)
                Dim rows = b.dgvSpan1.RowCount
                b.tabSpanLoads.SelectedIndex = 0
                ClickPicture(b.picUDL)
                b.txt_load_w_0.Text = "2"
                b.txt_dist_l_0.Text = "0"
                b.txt_dist_l_1.Text = "15"
                b.cmdAddLoad.PerformClick()
                Assert.Equal("distance b > span", b.lblError.Text.Trim())
                Assert.Equal(rows, b.dgvSpan1.RowCount)
                Ui.Dismissing(Sub() b.cmdRunAnalysis.PerformClick())
                Assert.Equal("-ve M = -25.00", b.lblMaxM1.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>The two-span beam saved (File > Save) and opened in a new continuous beam window
        ''' (File > Open) gives the same moments: the last span keeps its loads.</summary>
        <Fact>
        Public Sub ContinuousBeamOpensAgainWithTheLastSpansLoads()
            Dim file = Ui.FileIn("api_lrfd_beam.txt")
            Dim f = Start()
            Try
                Dim b = TwoSpanBeam(f)
                Dim moments = b.lblMaxM1.Text & " " & b.lblMaxM2.Text
                Assert.Equal("-ve M = -25.00 +ve M = 14.06", moments)
                Ui.WithFile(b.dlgSave, file, Sub() b.mnuFileSave.PerformClick())
                b.Close()
                f.cmdContinuousBeam.PerformClick()
                Ui.Pump()
                Dim b2 = Opened(Of frmSpanAnalysis)()
                Ui.WithFile(b2.dlgOpen, file, Sub() b2.mnuFileOpen.PerformClick())
                Ui.Dismissing(Sub() b2.cmdRunAnalysis.PerformClick())
                Assert.Equal(moments, b2.lblMaxM1.Text & " " & b2.lblMaxM2.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>
        ''' W8X31 (I = 110 in^4, E = 29000 ksi), 20 ft span, 2 kip/ft plus 10 kip at mid-span: the
        ''' mid-span deflection is 5wL^4/384EI + PL^3/48EI = 2.26 + 0.90 = 3.16 in.
        ''' </summary>
        <Fact>
        Public Sub SingleSpanDeflectionInInches()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.cmd_calc_loads.PerformClick()
                Ui.Pump()
                Dim b = Opened(Of frmBeamAnalysisUnits)()
                b.txt_span.Text = "20"
                ClickPicture(b.img_UDL)
                b.txt_load_w_1.Text = "2"
                b.txt_dist_l_0.Text = "0"
                b.txt_dist_l_1.Text = "20"
                Ui.Dismissing(Sub() b.cmd_add_load.PerformClick())
                ClickPicture(b.img_point_load)
                b.txt_load_w_1.Text = "10"
                b.txt_dist_l_0.Text = "10"
                Ui.Dismissing(Sub() b.cmd_add_load.PerformClick())
                Ui.Pump()
                Assert.Equal("10.00", b.lbl_dist.Text)
                Assert.Equal(150.0, Math.Abs(Val(b.lbl_moment.Text)), 0)
                Assert.Equal(3.16, Math.Abs(Val(b.lbl_deflection.Text)), 2)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>SI units, UB 305x165x40 (Ixx 85.03e6, Iyy 7.64e6 mm4), 6 m under 10 kN/m: bending
        ''' about the minor axis deflects Ixx/Iyy times as much as about the major axis.</summary>
        <Fact>
        Public Sub SingleSpanMinorAxisDeflectionInSI()
            Dim f = Start()
            Dim db = f.Combo_sect.SelectedIndex
            Try
                f.optUnits_1.Checked = True
                f.Combo_sect.SelectedIndex = f.Combo_sect.FindStringExact("British")
                Ui.Pump()
                Pick(f, "UB 305x165x40")
                f.cmd_calc_loads.PerformClick()
                Ui.Pump()
                Dim b = Opened(Of frmBeamAnalysisUnits)()
                b.txt_span.Text = "6"
                ClickPicture(b.img_UDL)
                b.txt_load_w_1.Text = "10"
                b.txt_dist_l_0.Text = "0"
                b.txt_dist_l_1.Text = "6"
                Ui.Dismissing(Sub() b.cmd_add_load.PerformClick())
                Ui.Pump()
                Dim major = Math.Abs(Val(b.lbl_deflection.Text))
                b.optBendingMinor.Checked = True
                Ui.Pump()
                Assert.Equal(85.03 / 7.64, Math.Abs(Val(b.lbl_deflection.Text)) / major, 1)
            Finally
                f.optUnits_0.Checked = True
                f.Combo_sect.SelectedIndex = db
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub ContinuousBeamFormStartsBehindItsLicenceCheck()
            Dim f = Start()
            Try
                f.cmdContinuousBeam.PerformClick()
                Ui.Pump()
                Dim s = Opened(Of frmSpanAnalysis)()
                Assert.NotNull(s)
                Assert.True(s.Visible)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Batch: one UDL basic load of 10 kN/m on 6 m, factor 1.5: M = 1.5 x 10 x 36 / 8 = 67.5 kNm.</summary>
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
                b.grdLoads.Rows.Add("L2", "live", "0", "0", "U", "1", "0", "", "")
                Ui.Dismissing(Sub() b.cmdSaveBasicLoads.PerformClick())
                b.tabLoading.SelectedIndex = 1
                Ui.Pump()
                b.grdLoadCombs.Rows.Add("C1", "L1", "1.5")
                Ui.Dismissing(Sub() b.cmdRunAnalyses.PerformClick())
                Ui.Pump()
                Dim errs = "E:" & String.Join("|", b.lstErrors.Items.Cast(Of Object)()) & " W:" & String.Join("|", b.lstWarnings.Items.Cast(Of Object)()) & " B:" & String.Join("|", b.lstBasicLoads.Items.Cast(Of Object)()) & " D:" & String.Join("|", b.lstWarningsDataCheck.Items.Cast(Of Object)()) & " " & b.lblBasicLoadsApplied.BackColor.ToString() & " rows " & b.grdLoads.Rows.Count & "/" & b.grdLoadCombs.Rows.Count & " sect " & b.lbl_section.Text
                Assert.True(b.grdResults.Rows.Count > 0, errs)
                Assert.Equal(67.5, Math.Abs(Val(b.grdResults.Rows(0).Cells(2).Value)), 1)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Batch: two basic loads typed with the same ID are reported as an input error
        ''' when the basic loads are saved, not taken into the loads collection.</summary>
        <Fact>
        Public Sub BatchRepeatedLoadIdIsReported()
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
                Ui.Pump()
                Assert.Contains(b.lstErrors.Items.Cast(Of Object)(), Function(o) o.ToString().Contains("Row 2. Load ID is repeated"))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Single span 20 ft, fixed at the left and pinned at the right, 2 kip/ft over the
        ''' span and a 10 kip-ft moment on the fixed end: the fixed support does not deflect.</summary>
        <Fact>
        Public Sub SingleSpanMomentOnTheFixedEndDoesNotDeflectIt()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.cmd_calc_loads.PerformClick()
                Ui.Pump()
                Dim b = Opened(Of frmBeamAnalysisUnits)()
                b.txt_span.Text = "20"
                b.opt_ec_start_1.Checked = True
                ClickPicture(b.img_UDL)
                b.txt_load_w_1.Text = "2"
                b.txt_dist_l_0.Text = "0"
                b.txt_dist_l_1.Text = "20"
                Ui.Dismissing(Sub() b.cmd_add_load.PerformClick())
                ClickPicture(b.img_moment)
                b.txt_load_w_1.Text = "10"
                b.txt_dist_l_0.Text = "0"
                Ui.Dismissing(Sub() b.cmd_add_load.PerformClick())
                Ui.Pump()
                b.hsc_cursor.Value = 1
                Ui.Pump()
                Assert.Equal("0.00", b.lbl_dist.Text)
                Assert.Equal(0.0, Val(b.lbl_deflection.Text), 2)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub SavedInputOpensAgainFromTheRecentFiles()
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "api_lrfd_test.cod")
            IO.File.Delete(file)
            Dim f = Start()
            Try
                Pick(f, "W10X49")
                f.txtInput_3.Text = "0"
                f.txtInput_8.Text = "55"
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
                Dim item = f.mnuFileM.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text.Contains("api_lrfd_test.cod"))
                Ui.Dismissing(Sub() item.PerformClick())
                Ui.Pump()
                Assert.Equal("W10X49", f.lblsection.Text.Trim())
                Assert.Equal("55", f.txtInput_8.Text)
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
                f.txtInput_8.Text = "41.04"
                Ui.Pump()
                Dim printed = Ui.Dismissing(Sub() f.mnuPrint.PerformClick())
                Assert.True(printed.Texts.Count >= 2, String.Join("|", printed.Texts))
                Dim t0 = Now.AddSeconds(-1)
                Ui.Dismissing(Sub() f.mnuPrintWord.PerformClick())
                Dim doc = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").Select(Function(p) New IO.FileInfo(p)).Where(Function(i) i.LastWriteTime >= t0).OrderBy(Function(i) i.LastWriteTime).LastOrDefault()
                Assert.NotNull(doc)
                Assert.Contains("H1-1b", IO.File.ReadAllText(doc.FullName))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>phi.b set to 0.45 halves the bending strength: the 0.50 ratio becomes 1.00.</summary>
        <Fact>
        Public Sub PhiFactorsReachTheCheck()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.txtInput_3.Text = "0"
                f.txtInput_8.Text = "41.04"
                Ui.Pump()
                f.mnuFactors.PerformClick()
                Ui.Pump()
                Dim p = Opened(Of frmAISC360_phi_omega)()
                p.txtPhi_b.Text = "0.45"
                Ui.Dismissing(Sub() p.cmdApply.PerformClick())
                Ui.Pump()
                Assert.Equal("1.00", f.lblCodeCheck_4.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub ToolsMenusOpenTheirScreens()
            Dim f = Start()
            Try
                f.mnuConvert.PerformClick()
                Assert.NotNull(Opened(Of ApiAisc2010lrfdUS.frm_convert_units)())
                Dim about = Ui.Dismissing(Sub() f.mnuHelpAbout.PerformClick())
                Assert.Contains(about.Texts, Function(t) t.StartsWith("About"))
                Dim help = Ui.Dismissing(Sub() f.mnuHelp.PerformClick())
                Assert.Contains(help.Texts, Function(t) t.Contains("AiscApiLRFD2005.chm"))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>
        ''' A user tube 30 x 0.2 in (D/t = 150 > 60, so lambda takes Fxc = 30.06 ksi, Fy 36) with KL = 100
        ''' ft, Pu = 200 kip and Mx = 100 kip-ft: fa = 10.68 ksi, fb = 8.66 ksi, Fcn = 19.82 ksi. Fe =
        ''' pi^2 E/(KL/r)^2 = 22.06 ksi (r = 10.54 in), so (D.3.2-1) = 10.68/(0.85*19.82) + 0.85*8.66/
        ''' (1 - 0.570)/(0.95*36.84) = 0.63 + 0.49 = 1.12. Fe taken as Fy/lambda^2 = 26.42 ksi gave 1.03.
        ''' </summary>
        <Fact>
        Public Sub ThinTubeAmplifiesItsMomentByTheEulerStress()
            Dim f = Start()
            Try
                f.cmdUserSection.PerformClick()
                Ui.Pump()
                Dim u = ApiAisc2010lrfdUS.My.MyProject.Forms.frmUserSection
                u.optShape_CHS.Checked = True
                u.txtIn_1.Text = "30"
                u.txtIn_2.Text = "0.2"
                Ui.Dismissing(Sub() u.cmdApply.PerformClick())
                Ui.Pump()
                f.txtInput_3.Text = "0"
                f.txtInput_4.Text = "100"
                f.txtInput_5.Text = "100"
                f.txtInput_7.Text = "200"
                f.txtInput_8.Text = "100"
                Ui.Pump()
                Assert.Equal("(D.3.2-1)", f.lblCodeCheck_0.Text.Trim())
                Assert.Equal("1.12", f.lblCodeCheck_4.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub
    End Class
End Namespace
