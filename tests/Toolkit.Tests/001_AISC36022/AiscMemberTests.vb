Imports Xunit

''' <summary>AISC 360 main form: member check, details, print, files, section tools, Cb, factors, beam, utilities.</summary>
<Collection("AISC 360")>
Public Class AiscMemberTests
    ''' <summary>
    ''' The main form as the start shows it: the program's default instance (its run classes write
    ''' their results to it), shown after the licence check, with the data in the current folder.
    ''' </summary>
    Friend Shared Function StartForm() As AISC_360_22.frmMain
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim f As AISC_360_22.frmMain = Global.My.MyProject.Forms.frmMain
        Ui.Dismissing(Sub()
                          f.Show()
                          Ui.Pump()
                      End Sub)
        f.optSpec_1.Checked = True
        f.optDesignLRFD.Checked = True
        f.optUnits_0.Checked = True
        Return f
    End Function

    Friend Shared Sub PickSection(f As AISC_360_22.frmMain, id As String)
        f.cmdShape_All.PerformClick()
        Dim i = f.lstSections.FindStringExact(id)
        Assert.True(i >= 0, id & " not listed")
        f.lstSections.SelectedIndex = i
        Ui.Pump()
    End Sub

    Friend Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>Brings a button's tab page forward (as a user must) and clicks it.</summary>
    Friend Shared Sub Press(btn As Button)
        Dim c As Control = btn
        While c IsNot Nothing
            Dim page = TryCast(c, TabPage)
            If page IsNot Nothing Then CType(page.Parent, TabControl).SelectedTab = page
            c = c.Parent
        End While
        Ui.Pump()
        btn.PerformClick()
    End Sub

    ''' <summary>A click on a control that has no PerformClick (a picture).</summary>
    Friend Shared Sub ClickOn(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Closes every form the test opened, the main form last.</summary>
    Friend Shared Sub CloseAll()
        Dim program = GetType(AISC_360_22.frmMain).Assembly
        For Each x In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            If x.GetType().Assembly Is program Then Ui.Dismissing(Sub() x.Close(), DialogResult.No)
        Next
        ' A form still open after Close (seen after a print under the test host) is disposed, so
        ' the next test starts a fresh main form.
        For Each x In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.GetType().Assembly Is program).ToList()
            x.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' W8X31, A36, LRFD, fully braced: phi.Mnx = 0.9 x 36 ksi x 30.4 in3 = 984.96 kip-in = 82.08
    ''' kip-ft (the results panel's Mcx), so Mrx = 41.04 kip-ft gives H1-1b ratio 0.50 (pass) and 100
    ''' kip-ft fails.
    ''' </summary>
    <Fact>
    Public Sub BracedWBeamInBendingGivesTheHandRatio()
        Dim f = StartForm()
        Try
            PickSection(f, "W8X31")
            f.txtInput_3.Text = "0"
            f.txtInput_8.Text = "41.04"
            Assert.Equal("0.50", f.lblCodeCheck_4.Text)
            Assert.Equal("82.1", f.lbl_res_3.Text)
            Assert.Equal("", f.lblPass_Fail_1.Text)
            f.txtInput_8.Text = "100"
            Assert.Equal("X", f.lblPass_Fail_1.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' The 360-16 check, ASD: Mn/Omega = 36 x 30.4 / 1.67 = 655.3 kip-in = 54.61 kip-ft, so 27.31
    ''' kip-ft gives 0.50.
    ''' </summary>
    <Fact>
    Public Sub Spec16AsdUsesOmega()
        Dim f = StartForm()
        Try
            f.optSpec_2.Checked = True
            f.optDesignASD.Checked = True
            PickSection(f, "W8X31")
            f.txtInput_3.Text = "0"
            f.txtInput_8.Text = "27.31"
            Assert.Equal("0.50", f.lblCodeCheck_4.Text)
            Assert.Equal("54.6", f.lbl_res_3.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub CalculationDetailsOpenInTheTextWindow()
        Dim f = StartForm()
        Try
            PickSection(f, "W8X31")
            f.txtInput_8.Text = "20"
            f.cmdMoreData.PerformClick()
            Dim ed = Opened(Of frmMainTextEditor)()
            Assert.NotNull(ed)
            Assert.Contains("F2", ed.rtbDoc.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' Runs a print job: the printer dialog is accepted and the calculation-sheet header form is
    ''' answered by its own Print button (each time a page shows it).
    ''' </summary>
    Friend Shared Function Printing(job As Action) As HashSet(Of String)
        Dim pressing As Boolean
        Dim seen As New HashSet(Of String)
        Ui.Dismissing(Function()
                                 job()
                                 Return Nothing
                             End Function, answerFor:=Function(x)
                                                          seen.Add(x.GetType().Name)
                                                          Dim sheet = TryCast(x, frmCalcSheetData)
                                                          If sheet IsNot Nothing Then
                                                              ' Each time the header form is shown (once a page) its Print button is
                                                              ' pressed, one press at a time.
                                                              If Not pressing Then
                                                                  pressing = True
                                                                  sheet.BeginInvoke(New Action(Sub()
                                                                                                   If Not sheet.IsDisposed AndAlso sheet.Visible Then sheet.cmd_print.PerformClick()
                                                                                                   pressing = False
                                                                                               End Sub))
                                                              End If
                                                              Return DialogResult.None
                                                          End If
                                                          Return DialogResult.OK
                                                      End Function)
        Ui.Pump()
        Return seen
    End Function

    ''' <summary>
    ''' Print goes to the default (PDF) printer: the sheet's header form is asked for and a new
    ''' file lands in ~/PDF. (Mono's preview window leaves its page-status dialog behind under the
    ''' test host, so the preview is checked by hand, not here.)
    ''' </summary>
    <Fact>
    Public Sub PrintTheReport()
        Dim f = StartForm()
        Try
            PickSection(f, "W8X31")
            f.txtInput_8.Text = "20"
            Dim pdfDir = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
            Dim before = If(IO.Directory.Exists(pdfDir), IO.Directory.GetFiles(pdfDir).Length, 0)
            Dim shown = Printing(Sub() f.mnuPrint.PerformClick())
            Assert.Contains("frmCalcSheetData", shown)
            Dim t0 = Now
            While (Not IO.Directory.Exists(pdfDir) OrElse IO.Directory.GetFiles(pdfDir).Length = before) AndAlso (Now - t0).TotalSeconds < 20
                Threading.Thread.Sleep(250)
            End While
            Assert.True(IO.Directory.Exists(pdfDir) AndAlso IO.Directory.GetFiles(pdfDir).Length > before, "no PDF printed")
            ' The header form, answered, gives the main form back.
            Assert.True(f.Enabled)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' A saved input file reopens, from the recent-files list, to the same inputs. (The save
    ''' menu's file dialog cannot be answered under the test host here: the test calls the save
    ''' routine that the menu calls with the chosen name.)
    ''' </summary>
    <Fact>
    Public Sub SaveThenReopenFromRecentFiles()
        Dim f = StartForm()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "aisc360_test_" & Guid.NewGuid().ToString("N") & ".dat")
        Try
            PickSection(f, "W10X49")
            f.txtInput_3.Text = "12"
            f.txtInput_7.Text = "30"
            f.txtInput_8.Text = "40"
            GetType(AISC_360_22.frmMain).GetMethod("SaveData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {file})
            Assert.True(IO.File.Exists(file))
            PickSection(f, "W8X31")
            f.txtInput_8.Text = "1"
            Dim recent = f.mnuFileM.DropDownItems.OfType(Of ToolStripItem)().First(Function(m) m.Text.Contains(IO.Path.GetFileName(file)))
            Ui.Dismissing(Sub() recent.PerformClick())
            Assert.Equal("40", f.txtInput_8.Text)
            Assert.Equal("30", f.txtInput_7.Text)
            Assert.Equal("W10X49", f.lblsection.Text)
        Finally
            CloseAll()
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' US units: Lc.z is typed in feet and Mrz in kip-ft, as the form's headings say. W8X31 in
    ''' compression, Lb = Lc.x = Lc.y = 0, Lc.z = 10 ft: Fe (E4-2) = (pi^2 x 29000 x 530 / 120^2 +
    ''' 11200 x 0.536) / (110 + 37.1) = 112.4 ksi, Fcr = 0.658^(36/112.4) x 36 = 31.48 ksi, Pc = 0.9 x
    ''' 31.48 x 9.13 = 258.7 kips, so Pr = 129.4 kips gives 0.50. HSS6X6X3/8 with Mrz = 20 kip-ft
    ''' = 240 kip-in alone: Tc = 429.9 kip-in, Tr/Tc = 0.56 > 0.2, so H3-6 gives 0.56^2 = 0.31.
    ''' </summary>
    <Fact>
    Public Sub UsTorsionLengthAndTorqueAreTypedInFeetAndKipFt()
        Dim f = StartForm()
        Try
            PickSection(f, "W8X31")
            f.txtInput_3.Text = "0" : f.txtInput_4.Text = "0" : f.txtInput_5.Text = "0"
            f.txtInput_8.Text = "0" : f.txtMz_Torsion.Text = "0"
            f.txt_KzL.Text = "10"
            f.txtInput_7.Text = "129.4"
            Assert.Equal("0.50", f.lblCodeCheck_4.Text)
            PickSection(f, "HSS6X6X3/8")
            f.txtInput_7.Text = "0"
            f.txtMz_Torsion.Text = "20"
            Assert.StartsWith("H3-6", f.lblCodeCheck_0.Text)
            Assert.Equal("0.31", f.lblCodeCheck_4.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' An HSS member saved with its z-z column length, torsional moment and G5 shear span reopens,
    ''' from the recent-files list, with those three inputs and the same check.
    ''' </summary>
    <Fact>
    Public Sub HssLengthTorqueAndShearSpanSurviveSaveAndReopen()
        Dim f = StartForm()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "aisc360_test_" & Guid.NewGuid().ToString("N") & ".dat")
        Try
            PickSection(f, "HSS6X6X3/8")
            f.txtInput_3.Text = "0"
            f.txtInput_8.Text = "50"
            f.txt_KzL.Text = "12"
            f.txtMz_Torsion.Text = "5"
            f.txtG5_Lv.Text = "30"
            Dim ratio = f.lblCodeCheck_4.Text
            GetType(AISC_360_22.frmMain).GetMethod("SaveData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {file})
            f.txt_KzL.Text = "1"
            f.txtMz_Torsion.Text = "0"
            f.txtG5_Lv.Text = "0"
            Dim recent = f.mnuFileM.DropDownItems.OfType(Of ToolStripItem)().First(Function(m) m.Text.Contains(IO.Path.GetFileName(file)))
            Ui.Dismissing(Sub() recent.PerformClick())
            Assert.Equal("12", f.txt_KzL.Text)
            Assert.Equal("5", f.txtMz_Torsion.Text)
            Assert.Equal("30", f.txtG5_Lv.Text)
            Assert.Equal(ratio, f.lblCodeCheck_4.Text)
        Finally
            CloseAll()
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' UK units, PFC 200x90x30 at a typed Fy of 800 MPa: its flanges are not compact (an F13
    ''' error). Saved then and reopened, at Fy = 275 MPa with Lb = 0 and Mrx = 20 kNm it must give
    ''' Mrx/Mcx = 20 / (0.9 x 275 x 291e3 N.mm) = 20 / 72.0 = 0.28 and pass, in the 360-22 check
    ''' and in the 360-16 one. (At 800 MPa the other PFC has an F13 error too.)
    ''' </summary>
    <Fact>
    Public Sub SectionSavedAfterAProportionErrorReopensToTheSameCheck()
        Dim f = StartForm()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "aisc360_test_" & Guid.NewGuid().ToString("N") & ".dat")
        Try
            f.optUnits_1.Checked = True
            f.Combo_sect.Text = "British"
            For Each spec In {f.optSpec_1, f.optSpec_2}
                spec.Checked = True
                PickSection(f, "PFC 200x90x30")
                f.txtInput_3.Text = "0"
                f.txtInput_8.Text = "20"
                Ui.Dismissing(Sub() f.txt_Fy.Text = "800")
                GetType(AISC_360_22.frmMain).GetMethod("SaveData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {file})
                Ui.Dismissing(Sub() PickSection(f, "PFC 150x75x18"))
                Dim recent = f.mnuFileM.DropDownItems.OfType(Of ToolStripItem)().First(Function(m) m.Text.Contains(IO.Path.GetFileName(file)))
                Ui.Dismissing(Sub() recent.PerformClick())
                Ui.Dismissing(Sub() f.txt_Fy.Text = "275")
                Assert.Equal("0.28", f.lblCodeCheck_4.Text)
                Assert.Equal("", f.lblPass_Fail_1.Text)
            Next
        Finally
            f.optUnits_0.Checked = True
            f.Combo_sect.Text = "American"
            CloseAll()
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' The chosen section's properties show on the form (W8X31: A = 9.13 in2), its drawing opens
    ''' under its name, and Reset clears the loads.
    ''' </summary>
    <Fact>
    Public Sub SectionPropertiesDrawingAndReset()
        Dim f = StartForm()
        Try
            PickSection(f, "W8X31")
            Assert.Contains("91.30E-01", f.Lbl_sec_data_5.Text)
            f.cmdViewSection.PerformClick()
            Dim plot = Opened(Of frmPlotSection)()
            Assert.Equal("W8X31", plot.Text)
            f.txtInput_8.Text = "20"
            f.cmdReset.PerformClick()
            Assert.Equal("", f.txtInput_8.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>Linear moment 0 to M: Ma, Mb, Mc = M/4, M/2, 3M/4, so Cb (F1-1) = 12.5 / 7.5 = 1.67.</summary>
    <Fact>
    Public Sub CbFromTheMomentDiagram()
        Dim f = StartForm()
        Try
            PickSection(f, "W8X31")
            f.cmdGetCb.PerformClick()
            Dim cb = Opened(Of AISC_360_22.frmCalcCb)()
            cb.txtMa.Text = "25"
            cb.txtMb.Text = "50"
            cb.txtMc.Text = "75"
            cb.txtMmax.Text = "100"
            cb.cmdCalculate.PerformClick()
            Assert.Contains("Cb = 1.67", cb.lblResult1.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>Halving phi.b on the factors form doubles the bending ratio on the main form.</summary>
    <Fact>
    Public Sub ResistanceFactorsReachTheCheck()
        Dim f = StartForm()
        Try
            PickSection(f, "W8X31")
            f.txtInput_3.Text = "0"
            f.txtInput_8.Text = "20.52"
            Assert.Equal("0.25", f.lblCodeCheck_4.Text)
            f.mnuFactors.PerformClick()
            Dim fac = Opened(Of AISC_360_22.frmAISC360_phi_omega)()
            Assert.NotNull(fac)
            fac.txtPhi_b.Text = "0.45"
            fac.cmdApply.PerformClick()
            Assert.Equal("0.50", f.lblCodeCheck_4.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>10 ft span, 2 kip/ft over the whole span: M at mid-span = 2 x 10^2 / 8 = 25 kip-ft.</summary>
    <Fact>
    Public Sub SingleSpanBeamReturnsMidSpanMoment()
        Dim f = StartForm()
        Try
            PickSection(f, "W8X31")
            f.cmd_calc_loads.PerformClick()
            Dim b = Opened(Of AISC_360_22.frmBeamAnalysisUnits)()
            b.txt_span.Text = "10"
            ClickOn(b.img_UDL)
            b.txt_load_w_1.Text = "2"
            b.txt_dist_l_0.Text = "0"
            b.txt_dist_l_1.Text = "10"
            b.cmd_add_load.PerformClick()
            b.hsc_cursor.Value = (b.hsc_cursor.Maximum + b.hsc_cursor.Minimum) \ 2
            Ui.Pump()
            b.cmd_moment_x.PerformClick()
            Assert.InRange(CDbl(f.txtInput_8.Text), 24.9, 25.1)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub UnitConversionHelpAndAbout()
        Dim f = StartForm()
        Try
            f.mnuConvert.PerformClick()
            Assert.NotNull(Opened(Of frm_convert_units)())
            Dim help = Ui.Dismissing(Sub() f.mnuHelp.PerformClick())
            Assert.Contains(help.Texts, Function(t) t.Contains("Aisc360.chm"))
            Dim about = Ui.Dismissing(Sub() f.mnuHelpAbout.PerformClick())
            Assert.Contains(about.Texts, Function(t) t.StartsWith("About"))
        Finally
            CloseAll()
        End Try
    End Sub
    ''' <summary>
    ''' A thin equal angle, 6 x 6 x 0.2 in (b/t = 30, over 0.91 sqrt(E/Fy) = 25.8 at 36 ksi), bent
    ''' with its toes in compression: leg local buckling governs with Fcr = 0.71 E / (b/t)^2 = 22.9
    ''' ksi (F10-8), which does not depend on Fy, so raising Fy from 36 to 50 ksi leaves the ratio
    ''' as it is. With the heel in compression yielding governs and the ratio falls with Fy.
    ''' </summary>
    <Fact>
    Public Sub SlenderAngleLegBucklingDoesNotGrowWithFy()
        Dim f = StartForm()
        Try
            f.mnuAngleSection.PerformClick()
            Dim a = Opened(Of AISC_360_22.frmAISC_360_16_angle)()
            a.optUnits_0.Checked = True
            a.optDesignMethodLRFD.Checked = True
            a.txtE5_L1.Text = "0"
            a.txtF10_L.Text = "0"
            a.txtPax.Text = "0"
            a.txtUserData_0.Text = "6"
            a.txtUserData_1.Text = "6"
            a.txtUserData_2.Text = "0.2"
            Press(a.cmdRun)
            Assert.Equal("6x6x0.2 RSA", a.lblSection.Text)
            a.txtMyy.Text = "0"
            a.txtFy.Text = "36"
            a.txtMxx.Text = "-20"
            Dim toes36 = CDbl(a.lblOut_18.Text)
            a.txtMxx.Text = "20"
            Dim heel36 = CDbl(a.lblOut_18.Text)
            a.txtFy.Text = "50"
            Dim heel50 = CDbl(a.lblOut_18.Text)
            a.txtMxx.Text = "-20"
            Dim toes50 = CDbl(a.lblOut_18.Text)
            Assert.Equal(toes36, toes50)
            Assert.True(heel50 < heel36)
            Assert.True(toes36 > heel36)
        Finally
            CloseAll()
        End Try
    End Sub
    ''' <summary>
    ''' HSS 6x6x3/8 with Mrx = 100 kip-ft fails H1-1b at 2.34. A small torque of 5 kip-ft (Tr/Tc
    ''' about 0.1, under 0.2) may be neglected (H3.2), so H1 alone must still give 2.34 and a fail,
    ''' in the 360-22 check and in the 360-16 one.
    ''' </summary>
    <Fact>
    Public Sub HssWithSmallTorqueIsStillCheckedByH1()
        Dim f = StartForm()
        Try
            For Each spec In {f.optSpec_1, f.optSpec_2}
                spec.Checked = True
                PickSection(f, "HSS6X6X3/8")
                f.txtInput_3.Text = "0"
                f.txtMz_Torsion.Text = "0"
                f.txtInput_8.Text = "100"
                Assert.Equal("2.34", f.lblCodeCheck_4.Text)
                f.txtMz_Torsion.Text = "5"
                Assert.Equal("H1-1b - Compression", f.lblCodeCheck_0.Text)
                Assert.Equal("2.34", f.lblCodeCheck_4.Text)
                Assert.Equal("X", f.lblPass_Fail_1.Text)
            Next
        Finally
            CloseAll()
        End Try
    End Sub
End Class
