Imports System.Reflection
Imports Xunit
Imports ValmeTro

Namespace ValmeTroApi

    ''' <summary>The API WSD joint punching forms of ValmeTro.exe (API joint menu).</summary>
    Public Class ApiPunchWsdTests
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
            Return f
        End Function

        Private Shared Sub CloseAll(f As Form)
            For Each g In Application.OpenForms.Cast(Of Form)().ToList()
                If g IsNot f Then g.Close()
            Next
            f.Close()
            Assert.True(Thrown.Count = 0, String.Join(vbLf, Thrown.Select(Function(x) x.ToString())))
        End Sub

        ''' <summary>Chord 1000 x 25, brace 500 x 12.5 (Fy 345, chord Fut 490), T joint at 90 deg, brace
        ''' axial 500 kN, no chord load. Fyc = min(345, 2/3 490) = 326.7; gamma 20, tau 0.5, beta 0.5.
        ''' fa = 500e3 / 19144 = 26.12 MPa, vp = 0.5 x 26.12 = 13.06; Qq = 1.1 + 0.2/0.5 = 1.5,
        ''' vpa = 1.5 x 326.7 / (0.6 x 20) = 40.83: eq 4.3.1-3b = 13.06/40.83 = 0.32.
        ''' eq 4.1-1 = 345 x 20 x 0.5 / (326.7 x (11 + 3)) = 0.75.</summary>
        Private Shared Sub EnterTJoint(j As Object)
            j.txtInput_0.Text = "1000"
            j.txtInput_1.Text = "25"
            j.txtInput_2.Text = "345"
            j.txtInput_3.Text = "490"
            j.txtInput_7.Text = "500"
            j.txtInput_8.Text = "12.5"
            j.txtInput_9.Text = "345"
            j.txtInput_10.Text = "500"
            j.txtInput_13.Text = "90"
            j.optJoint_1.Checked = True
            Ui.Pump()
        End Sub

        <Fact>
        Public Sub Punching1993GivesTheHandRatiosAndReports()
            Dim f = Start()
            Try
                f.mnuJoint1989.PerformClick()
                Ui.Pump()
                Dim j = ValmeTro.My.MyProject.Forms.frmApiPunchWSD_1993
                EnterTJoint(j)
                Assert.Equal("0.75", j.lblIR1.Text)
                Assert.Equal("0.32", j.lbl3b.Text)
                Assert.Equal("", j.lblPass_Fail_2.Text)
                j.txtInput_10.Text = "2000"
                Ui.Pump()
                Assert.Equal("X", j.lblPass_Fail_2.Text)
                Dim printed = Ui.Dismissing(Sub() j.mnuPrint.PerformClick())
                Assert.True(printed.Texts.Count >= 1, String.Join("|", printed.Texts))
                Dim t0 = Now.AddSeconds(-1)
                Ui.Dismissing(Sub() j.mnuPrintMSWord.PerformClick())
                Dim doc = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").Select(Function(p) New IO.FileInfo(p)).Where(Function(i) i.LastWriteTime >= t0).OrderBy(Function(i) i.LastWriteTime).LastOrDefault()
                Assert.NotNull(doc)
                Dim txt = IO.File.ReadAllText(doc.FullName)
                Assert.Contains("eq (4.3.1-3b)", txt)
                Assert.Contains("FAILS", txt)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>The 2000 form runs the same punching shear check; its file saves and opens
        ''' again from the recent list, and its X-chord sub-form takes the can reduction
        ''' r = Lc/(2.5 D) = 1000/2500 = 0.4, r + (1 - r)(Tn/Tc)^2 = 0.4 + 0.6 x 0.25 = 0.550.</summary>
        <Fact>
        Public Sub Punching2000ChecksSavesOpensAndReducesForTheCan()
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "punch2000_test.dat")
            IO.File.Delete(file)
            Dim f = Start()
            Try
                f.mnuJoint2000.PerformClick()
                Ui.Pump()
                Dim j = ValmeTro.My.MyProject.Forms.frmApiPunchWSD_2000
                EnterTJoint(j)
                Assert.Equal("0.75", j.lblIR1.Text)
                Assert.Equal("0.32", j.lbl3b.Text)
                Dim fl = BindingFlags.NonPublic Or BindingFlags.Instance
                GetType(frmApiPunchWSD_2000).GetMethod("SaveDataFile", fl).Invoke(j, {file})
                j.m_MruList.Add(file)
                j.txtInput_10.Text = "2000"
                Ui.Pump()
                Assert.Equal("X", j.lblPass_Fail_2.Text)
                Dim item = j.mnuFileM.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text.Contains("punch2000_test.dat"))
                Ui.Dismissing(Sub() item.PerformClick())
                Ui.Pump()
                Assert.Equal(500.0, Val(j.txtInput_10.Text))
                Assert.Equal("0.32", j.lbl3b.Text)

                j.optJoint_2.Checked = True
                Ui.Pump()
                Assert.True(j.cmd_X_chords.Enabled)
                j.cmd_X_chords.PerformClick()
                Ui.Pump()
                Dim x = ValmeTro.My.MyProject.Forms.frmApiPunchWSD_3_2000
                x.txtTn.Text = "12.5"
                x.txtLc.Text = "1000"
                Ui.Pump()
                Assert.Contains("= 0.550", x.lblResults.Text)
                j.optJointconfig_1.Checked = True
                j.cmd_olap.PerformClick()
                Ui.Pump()
                Assert.True(ValmeTro.My.MyProject.Forms.frmApiPunchWSD_2.Visible)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>22nd Ed (2014) joint: a small brace load passes, a large one fails.</summary>
        <Fact>
        Public Sub Punching2014PassesAndFails()
            Dim f = Start()
            Try
                f.mnuJoint2007.PerformClick()
                Ui.Pump()
                Dim j = ValmeTro.My.MyProject.Forms.frmApiPunchWSD_2014
                j.txtInput_0.Text = "1000"
                j.txtInput_1.Text = "25"
                j.txtInput_2.Text = "345"
                j.txtInput_7.Text = "500"
                j.txtInput_8.Text = "12.5"
                j.txtInput_9.Text = "345"
                j.txtInput_10.Text = "100"
                j.txtInput_13.Text = "90"
                j.optJoint_1.Checked = True
                Ui.Pump()
                Assert.NotEqual("X", j.lblPass_Fail_0.Text)
                j.txtInput_10.Text = "20000"
                Ui.Pump()
                Assert.Equal("X", j.lblPass_Fail_0.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>A brace angle typed above 90 is capped at 90 and checked as 90: the T joint
        ''' gives 4.3.1-3b = 0.32 again (60 deg in between gives 0.28).</summary>
        <Fact>
        Public Sub Punching1993CapsABraceAngleAbove90()
            Dim f = Start()
            Try
                f.mnuJoint1989.PerformClick()
                Ui.Pump()
                Dim j = ValmeTro.My.MyProject.Forms.frmApiPunchWSD_1993
                EnterTJoint(j)
                j.txtInput_13.Text = "60"
                Ui.Pump()
                j.txtInput_13.Text = "120"
                Ui.Pump()
                Assert.Equal("90", j.txtInput_13.Text)
                Assert.Equal("0.32", j.lbl3b.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>The 2014 form caps a brace angle above 90 the same way: the capacities are those
        ''' of 90 deg.</summary>
        <Fact>
        Public Sub Punching2014CapsABraceAngleAbove90()
            Dim f = Start()
            Try
                f.mnuJoint2007.PerformClick()
                Ui.Pump()
                Dim j = ValmeTro.My.MyProject.Forms.frmApiPunchWSD_2014
                j.txtInput_0.Text = "1000"
                j.txtInput_1.Text = "25"
                j.txtInput_2.Text = "345"
                j.txtInput_7.Text = "500"
                j.txtInput_8.Text = "12.5"
                j.txtInput_9.Text = "345"
                j.txtInput_10.Text = "100"
                j.txtInput_13.Text = "90"
                j.optJoint_1.Checked = True
                Ui.Pump()
                Dim at90 = {j.lbl_cap_0.Text, j.lbl_cap_1.Text}
                j.txtInput_13.Text = "60"
                Ui.Pump()
                j.txtInput_13.Text = "120"
                Ui.Pump()
                Assert.Equal("90", j.txtInput_13.Text)
                Assert.Equal(at90, {j.lbl_cap_0.Text, j.lbl_cap_1.Text})
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>Help, About in the 2014 joint form opens the About box with the program's version.</summary>
        <Fact>
        Public Sub Punching2014HelpAboutShowsTheProgram()
            Dim f = Start()
            Try
                f.mnuJoint2007.PerformClick()
                Ui.Pump()
                Dim j = ValmeTro.My.MyProject.Forms.frmApiPunchWSD_2014
                Dim shown As String = ""
                Ui.Dismissing(Function()
                                  j.mnuHelpAbout.PerformClick()
                                  Return Nothing
                              End Function, answerFor:=
                    Function(d)
                        Dim a = TryCast(d, ValmeTro.frmAbout)
                        If a IsNot Nothing Then shown = a.lblApp.Text & " | " & a.lblVersion.Text
                        Return DialogResult.OK
                    End Function)
                Assert.Equal("API RP2A WSD 22nd Ed 2014, Joint Punching | Version  " & f.AppVersion & " - " & f.AppVersionDate, shown)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>A 2014 joint saved through File, Save comes back, values and ratios, in a new
        ''' joint form through File, Open, and again from the form's recent-files list.</summary>
        <Fact>
        Public Sub Punching2014SavesAndOpensAgain()
            Dim file = Ui.FileIn("punch2014_test.dat")
            Dim f = Start()
            Try
                f.mnuJoint2007.PerformClick()
                Ui.Pump()
                Dim j = ValmeTro.My.MyProject.Forms.frmApiPunchWSD_2014
                EnterTJoint(j)
                j.txtInput_3.Text = "40"
                j.txtInput_11.Text = "20"
                Ui.Pump()
                Dim ratios = {j.lblIR1.Text, j.lblIR2.Text, j.lblIR4.Text}
                Assert.NotEqual("0.00 + ", ratios(0))
                Ui.WithFile(j.dlgSave, file, Sub() j.mnuFileSave.PerformClick())
                Assert.True(IO.File.Exists(file))
                j.Close()
                Ui.Pump()

                f.mnuJoint2007.PerformClick()
                Ui.Pump()
                j = ValmeTro.My.MyProject.Forms.frmApiPunchWSD_2014
                Ui.WithFile(j.dlgOpen, file, Sub() j.mnuFileOpen.PerformClick())
                Ui.Pump()
                Assert.True(j.optJoint_1.Checked)
                Assert.Equal({1000.0, 25.0, 40.0, 500.0, 12.5, 500.0, 20.0}, {j.txtInput_0, j.txtInput_1, j.txtInput_3, j.txtInput_7, j.txtInput_8, j.txtInput_10, j.txtInput_11}.Select(Function(t) Val(t.Text)))
                Assert.Equal(90.0, Val(j.txtInput_13.Text), 3)
                Assert.Equal(ratios, {j.lblIR1.Text, j.lblIR2.Text, j.lblIR4.Text})

                j.txtInput_10.Text = "20000"
                Ui.Pump()
                Dim item = j.mnuFileM.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text.Contains("punch2014_test.dat"))
                item.PerformClick()
                Ui.Pump()
                Assert.Equal(ratios, {j.lblIR1.Text, j.lblIR2.Text, j.lblIR4.Text})
            Finally
                CloseAll(f)
            End Try
        End Sub
    End Class

    ''' <summary>Api22_Aisc89.exe: the same forms with 003's run object and its API 22nd Ed tubular
    ''' check.</summary>
    Public Class Api22Aisc89Tests
        <Fact>
        Public Sub StartsAndChecksATubularToApi22()
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            Dim f = Api22_Aisc89.My.MyProject.Forms.frmMain
            f.Show()
            Ui.Pump()
            Try
                f.Combo_sect.SelectedIndex = f.Combo_sect.FindStringExact("American")
                Ui.Pump()
                f.cmdShape_CHS.PerformClick()
                f.lstSections.SelectedIndex = 0
                f.txtInput_4.Text = "3000"
                f.txtInput_5.Text = "3000"
                f.txtInput_7.Text = "10"
                Ui.Pump()
                Dim fails = Function() {f.lblPass_Fail_0, f.lblPass_Fail_1, f.lblPass_Fail_2, f.lblPass_Fail_3, f.lblPass_Fail_4}.Any(Function(l) l.Visible AndAlso l.Text = "X")
                Assert.False(fails())
                f.txtInput_7.Text = "5000"
                Ui.Pump()
                Assert.True(fails())
                f.cmdMoreData.PerformClick()
                Ui.Pump()
                Dim ed = Application.OpenForms.OfType(Of Api22_Aisc89.frmMainTextEditor)().LastOrDefault()
                Assert.Contains("22", ed.rtbDoc.Text)
            Finally
                For Each g In Application.OpenForms.Cast(Of Form)().ToList()
                    g.Close()
                Next
            End Try
        End Sub

        ''' <summary>
        ''' A user tube 1000 x 12 (A = 37247 mm2, Z = 9.091e6 mm3, D/t 83.3, grade 43: Fy 275), 10 m
        ''' long, allowable stress factor 1.33, Mx 1800 kNm (fb = 198.0 MPa), 20 m under water
        ''' (still water 100 m, wave 2 m x 150 m: head 20.43 m, fh = 8.56 MPa, 0.5 fh = 4.28).
        ''' </summary>
        Private Shared Function TubeUnderWater(pax As String) As Api22_Aisc89.frmMain
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            Dim f = Api22_Aisc89.My.MyProject.Forms.frmMain
            f.Show()
            Ui.Pump()
            f.cmdUserSection.PerformClick()
            Ui.Pump()
            Dim u = Api22_Aisc89.My.MyProject.Forms.frmUserSection
            u.optShape_CHS.Checked = True
            u.txtIn_1.Text = "1000"
            u.txtIn_2.Text = "12"
            Ui.Dismissing(Sub() u.cmdApply.PerformClick())
            f.txtInput_3.Text = "10000"
            f.txtInput_4.Text = "10000"
            f.txtInput_5.Text = "10000"
            f.txtInput_6.Text = "1.33"
            f.txtInput_7.Text = pax
            f.txtInput_8.Text = "1800"
            Ui.Pump()
            Dim done As Boolean
            Ui.Dismissing(Function()
                              f.cmdHydroData.PerformClick()
                              Return Nothing
                          End Function, answerFor:=
                Function(d)
                    Dim h = TryCast(d, Api22_Aisc89.frmHydroData)
                    If h Is Nothing Then Return DialogResult.OK
                    If Not done Then
                        done = True
                        h.BeginInvoke(New Action(Sub()
                                                     h.txtInput_0.Text = "100"
                                                     h.txtInput_1.Text = "20"
                                                     h.txtInput_2.Text = "2"
                                                     h.txtInput_3.Text = "150"
                                                     h.cmdApplyData.PerformClick()
                                                 End Sub))
                    End If
                    Return DialogResult.None
                End Function)
            Ui.Pump()
            Assert.Equal("(6.27)", f.lblCodeCheck_5.Text)
            Return f
        End Function

        ''' <summary>
        ''' Fb = (0.72 - 0.58 Fy D/(E t)) Fy x 1.33 = 239.0 (6.8) already holds the factor, so
        ''' SFb = Fy/Fb and the bending term of (6.27) is fb/Fb = 198.0/239.0 = 0.83 (not 0.62).
        ''' With 2000 kN compression (fa = 53.70) the tension side of (6.26) takes fb - fa - 0.5 fh =
        ''' 140.0: SFx = 1.756/1.33 = 1.320, A = 140.0 x 1.320/275 = 0.672, A^2 = 0.45 (not 1.41).
        ''' </summary>
        <Fact>
        Public Sub HydrostaticChecksTakeTheStressFactorOnceAndTheNetTension()
            Dim f = TubeUnderWater("2000")
            Try
                Assert.Equal("fbx = 198.00", f.lblMemberStresses_2.Text)
                Assert.Equal("239.0", f.lbl_res_3.Text)
                Assert.Equal("0.83", f.lblCodeCheck_7.Text)
                Assert.Equal("0.45 +", f.lblCodeCheck_1.Text)
            Finally
                For Each g In Application.OpenForms.Cast(Of Form)().ToList()
                    g.Close()
                Next
            End Try
        End Sub

        ''' <summary>
        ''' With no axial load (6.27) 0.85, (6.28) 0.51 and (6.29) 0.44 pass, but (6.26) fails:
        ''' A = (198.0 - 4.28) x 1.320/275 = 0.93, B = 8.56 x 1.504/25.34 = 0.51, 0.86 + 0.26 + 0.28
        ''' = 1.41. The screen marks it failed, so the printed sheet must not say Section O.K.
        ''' </summary>
        <Fact>
        Public Sub PrintedSheetFailsWhenAHydrostaticCheckFails()
            Dim f = TubeUnderWater("0")
            Try
                Assert.Equal("1.41", f.lblCodeCheck_4.Text)
                Assert.True(f.lblPass_Fail_1.Visible AndAlso f.lblPass_Fail_1.Text = "X")
                Dim before = Frame2DUi.Pdfs()
                Ui.Dismissing(Function()
                                  f.mnuPrint.PerformClick()
                                  Return Nothing
                              End Function, DialogResult.OK, AddressOf Frame2DUi.PressPrint)
                Dim text = Frame2DUi.PdfText(Frame2DUi.NewPdfs(before))
                Assert.Contains("0.86 + 0.26 + 0.28 = 1.41", text)
                Assert.Contains("Section fails", text)
            Finally
                For Each g In Application.OpenForms.Cast(Of Form)().ToList()
                    g.Close()
                Next
            End Try
        End Sub
    End Class
End Namespace
