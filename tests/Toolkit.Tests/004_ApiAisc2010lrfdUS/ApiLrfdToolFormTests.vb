Imports Xunit
Imports ApiAisc2010lrfdUS

Namespace ApiLrfd

    ''' <summary>The screens the main form's menus open: web local loads, angle, tee, joints.</summary>
    <Collection("API AISC 2010")>
    Public Class ApiLrfdToolFormTests

        Private Shared Function AnyFail(g As Form, prefix As String) As Boolean
            Return Every(g).Where(Function(c) c.Name.StartsWith(prefix) AndAlso c.Visible).Any(Function(c) c.Text.Trim() = "X" OrElse c.BackColor.ToArgb() = Color.Red.ToArgb())
        End Function

        Private Shared Iterator Function Every(c As Control) As IEnumerable(Of Control)
            For Each k As Control In c.Controls
                Yield k
                For Each kk In Every(k)
                    Yield kk
                Next
            Next
        End Function

        ''' <summary>W8X31 web local yielding at the end: IR = force / capacity shown.</summary>
        <Fact>
        Public Sub WebLocalYieldingRatioIsForceOverCapacity()
            Dim f = Start()
            Try
                Pick(f, "W8X31")
                f.mnuWebCrippling.PerformClick()
                Ui.Pump()
                Dim w = ApiAisc2010lrfdUS.My.MyProject.Forms.frmAISCwebCrushing
                w.txtBearingN.Text = "4"
                w.chkLWY.Checked = True
                w.txtFBForce.Text = "10"
                Ui.Pump()
                Dim cap = Val(w.lblWebYielding2.Text)
                Assert.True(cap > 0)
                Assert.Equal("IR = " & Format(10 / cap, "0.00"), w.lblIR_LWY.Text)
                Assert.NotEqual("X", w.lblPassFail_LWY.Text)
                w.txtFBForce.Text = CStr(Math.Ceiling(cap * 2))
                Ui.Pump()
                Assert.Equal("X", w.lblPassFail_LWY.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub SingleAnglePassesAndFailsOnAxialLoad()
            Dim f = Start()
            Try
                f.mnuAngleSection.PerformClick()
                Ui.Pump()
                Dim a = Opened(Of frmAISC_360_angle)()
                a.lstSections.SelectedIndex = a.lstSections.Items.Count - 1
                a.txtPax.Text = "1"
                a.cmdRun.PerformClick()
                Ui.Pump()
                Assert.False(AnyFail(a, "lblPassFail"))
                a.txtPax.Text = "5000"
                a.cmdRun.PerformClick()
                Ui.Pump()
                Assert.True(AnyFail(a, "lblPassFail"))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>L4X4X1/2 strut, 240 in about both principal axes (E5 case c): its Euler load
        ''' pi^2 x 29000 x 2.251 / 240^2 = 11.2 kip, so 50 kip fails, axial ratio 50 / (0.9 x 0.877 x 11.2) = 5.66.</summary>
        <Fact>
        Public Sub SlenderAngleStrutFailsAboveItsEulerLoad()
            Dim f = Start()
            Try
                f.mnuAngleSection.PerformClick()
                Ui.Pump()
                Dim a = Opened(Of frmAISC_360_angle)()
                a.cboSection.SelectedIndex = a.cboSection.FindStringExact("American")
                Ui.Pump()
                a.lstSections.SelectedIndex = a.lstSections.FindStringExact("L4X4X1/2")
                a.optE5_c.Checked = True
                a.txtE5_L1.Text = "240"
                a.txtE5_L2.Text = "240"
                a.txtPax.Text = "50"
                a.cmdRun.PerformClick()
                Ui.Pump()
                Assert.Equal(5.66, Val(a.lblOut_12.Text), 1)
                Assert.True(AnyFail(a, "lblPassFail"))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>User angle 6 x 4 x 1/2 in: the shear centre is where the leg midlines cross, so
        ''' w0^2 + Z0^2 = (cx - t/2)^2 + (cy - t/2)^2 = 1.7368^2 + 0.7368^2, distance 1.887 in (the heel
        ''' would give 2.218 in).</summary>
        <Fact>
        Public Sub UserAngleShearCentreIsAtTheLegMidlineCrossing()
            Dim f = Start()
            Try
                f.mnuAngleSection.PerformClick()
                Ui.Pump()
                Dim a = Opened(Of frmAISC_360_angle)()
                a.TabControl1.SelectedTab = a.TabPage2
                Ui.Pump()
                a.txtUserData_0.Text = "6"
                a.txtUserData_1.Text = "4"
                a.txtUserData_2.Text = "0.5"
                a.txtPax.Text = "1"
                a.cmdRun.PerformClick()
                Ui.Pump()
                a.cmdViewCalcs.PerformClick()
                Ui.Pump()
                Dim lines = Opened(Of ApiAisc2010lrfdUS.frmCodeData)().txtData.Lines
                Dim w0 = Val(lines.First(Function(l) l.StartsWith("w0 = ")).Substring(5))
                Dim z0 = Val(lines.First(Function(l) l.StartsWith("Z0 = ")).Substring(5))
                Assert.Equal(1.887, Math.Sqrt(w0 ^ 2 + z0 ^ 2), 2)
            Finally
                CloseAll(f)
            End Try
        End Sub

        <Fact>
        Public Sub TeeSectionPassesAndFailsOnMoment()
            Dim f = Start()
            Try
                f.mnuTeeSection.PerformClick()
                Ui.Pump()
                Dim t = Opened(Of ApiAisc2010lrfdUS.frmAISC360_Tee)()
                ' Fy is checked in MPa (100 to 800), so the tee is entered in SI units.
                t.optUnits_SI.Checked = True
                t.txtTeeIn_0.Text = "200"
                t.txtTeeIn_1.Text = "200"
                t.txtTeeIn_2.Text = "12"
                t.txtTeeIn_3.Text = "10"
                t.txtIn_0.Text = "355"
                t.txtIn_1.Text = "1000"
                t.txtIn_2.Text = "1000"
                t.txtIn_3.Text = "1000"
                t.txtIn_4.Text = "10"
                t.txtIn_5.Text = "1"
                Ui.Pump()
                Assert.False(AnyFail(t, "lblPass_Fail"))
                t.txtIn_5.Text = "5000"
                Ui.Pump()
                Assert.True(AnyFail(t, "lblPass_Fail"))
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>A tee in US units with a normal Fy of 50 ksi (345 MPa) is checked: a small moment
        ''' passes, a huge one fails.</summary>
        <Fact>
        Public Sub TeeSectionInUsUnitsIsChecked()
            Dim saved = GetSetting("Toolkit", "AISC_Tee", "mUnits", "UK")
            Dim f = Start()
            Try
                f.mnuTeeSection.PerformClick()
                Ui.Pump()
                Dim t = Opened(Of ApiAisc2010lrfdUS.frmAISC360_Tee)()
                t.optUnits_US.Checked = True
                t.txtTeeIn_0.Text = "8"
                t.txtTeeIn_1.Text = "8"
                t.txtTeeIn_2.Text = "0.5"
                t.txtTeeIn_3.Text = "0.4"
                t.txtIn_0.Text = "50"
                t.txtIn_1.Text = "40"
                t.txtIn_2.Text = "40"
                t.txtIn_3.Text = "40"
                t.txtIn_4.Text = "1"
                t.txtIn_5.Text = "1"
                Ui.Pump()
                Assert.True(t.lblPass_Fail_2.Visible, t.lblError.Text)
                Assert.False(AnyFail(t, "lblPass_Fail"))
                t.txtIn_5.Text = "5000"
                Ui.Pump()
                Assert.True(AnyFail(t, "lblPass_Fail"))
            Finally
                CloseAll(f)
                SaveSetting("Toolkit", "AISC_Tee", "mUnits", saved)
            End Try
        End Sub

        ''' <summary>An overloaded tee's fail marks go when all its loads are set back to zero.</summary>
        <Fact>
        Public Sub TeeResultsClearWhenLoadsReturnToZero()
            Dim saved = GetSetting("Toolkit", "AISC_Tee", "mUnits", "UK")
            Dim f = Start()
            Try
                f.mnuTeeSection.PerformClick()
                Ui.Pump()
                Dim t = Opened(Of ApiAisc2010lrfdUS.frmAISC360_Tee)()
                t.optUnits_SI.Checked = True
                t.txtTeeIn_0.Text = "200"
                t.txtTeeIn_1.Text = "200"
                t.txtTeeIn_2.Text = "12"
                t.txtTeeIn_3.Text = "10"
                t.txtIn_0.Text = "355"
                t.txtIn_1.Text = "1000"
                t.txtIn_2.Text = "1000"
                t.txtIn_3.Text = "1000"
                t.txtIn_4.Text = "10"
                t.txtIn_5.Text = "5000"
                Ui.Pump()
                Assert.True(AnyFail(t, "lblPass_Fail"))
                t.txtIn_4.Text = "0"
                t.txtIn_5.Text = "0"
                t.txtIn_6.Text = "0"
                Ui.Pump()
                Assert.False(AnyFail(t, "lblPass_Fail"))
                Assert.Equal("", t.lblCodeCheck_9.Text)
            Finally
                CloseAll(f)
                SaveSetting("Toolkit", "AISC_Tee", "mUnits", saved)
            End Try
        End Sub

        ''' <summary>An X joint whose in-plane brace moment is a huge negative one fails the moment row.</summary>
        <Fact>
        Public Sub XJointFailsOnLargeNegativeBraceMoment()
            Dim f = Start()
            Try
                f.mnuAPIjoints.PerformClick()
                Ui.Pump()
                Dim j = ApiAisc2010lrfdUS.My.MyProject.Forms.frmApiPunchLRFD_1
                j.optJoint_Xwo.Checked = True
                j.txtInput_0.Text = "24"
                j.txtInput_1.Text = "0.75"
                j.txtInput_2.Text = "50"
                j.txtInput_3.Text = "65"
                j.txtInput_7.Text = "12"
                j.txtInput_8.Text = "0.5"
                j.txtInput_9.Text = "50"
                j.txtInput_10.Text = "100"
                j.txtInput_13.Text = "90"
                j.txtInput_11.Text = "-100000"
                Ui.Pump()
                Assert.Equal("X", j.lblPass_Fail_2.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>A brace angle above 90 is capped at 90: the axial capacity is that of 90 deg.</summary>
        <Fact>
        Public Sub BraceAngleAbove90IsCappedAt90()
            Dim f = Start()
            Try
                f.mnuAPIjoints.PerformClick()
                Ui.Pump()
                Dim j = ApiAisc2010lrfdUS.My.MyProject.Forms.frmApiPunchLRFD_1
                j.optJoint_Xwo.Checked = True
                j.txtInput_0.Text = "24"
                j.txtInput_1.Text = "0.75"
                j.txtInput_2.Text = "50"
                j.txtInput_3.Text = "65"
                j.txtInput_7.Text = "12"
                j.txtInput_8.Text = "0.5"
                j.txtInput_9.Text = "50"
                j.txtInput_10.Text = "100"
                j.txtInput_13.Text = "90"
                Ui.Pump()
                Dim at90 = j.lbl_cap_1.Text
                j.txtInput_13.Text = "60"
                j.txtInput_13.Text = "120"
                Ui.Pump()
                Assert.Equal("90", j.txtInput_13.Text)
                Assert.Equal(at90, j.lbl_cap_1.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub

        ''' <summary>
        ''' X joint, chord 24 x 0.75 in can, brace 12 in (beta 0.5), then across a 0.5 in chord with a
        ''' 24 in can: r = 24 / (2.5 x 24) = 0.4, factor = 0.4 + 0.6 x (0.5 / 0.75)^2 = 0.667.
        ''' </summary>
        <Fact>
        Public Sub XJointCapacityAcrossTheChordIsReducedByTheCanFactor()
            Dim f = Start()
            Try
                f.mnuAPIjoints.PerformClick()
                Ui.Pump()
                Dim j = ApiAisc2010lrfdUS.My.MyProject.Forms.frmApiPunchLRFD_1
                j.optJoint_Xwo.Checked = True
                j.txtInput_0.Text = "24"
                j.txtInput_1.Text = "0.75"
                j.txtInput_2.Text = "50"
                j.txtInput_3.Text = "65"
                j.txtInput_7.Text = "12"
                j.txtInput_8.Text = "0.5"
                j.txtInput_9.Text = "50"
                j.txtInput_10.Text = "100"
                j.txtInput_13.Text = "90"
                Ui.Pump()
                Dim cap = Val(j.lbl_cap_1.Text)
                Assert.True(cap > 0, j.lblerror.Text)
                Assert.Equal("", j.lblPass_Fail_0.Text)
                j.cmd_X_chords.PerformClick()
                Ui.Pump()
                Dim x = ApiAisc2010lrfdUS.My.MyProject.Forms.frmApiPunchLRFD_3
                x.txtTn.Text = "0.5"
                x.txtLc.Text = "24"
                Ui.Pump()
                Assert.Contains("r = 0.400", x.lblResults.Text)
                Assert.Contains("= 0.667", x.lblResults.Text)
                Assert.Contains(Format(cap * (0.4 + 0.6 * (0.5 / 0.75) ^ 2), "0.0"), x.lblResults.Text)
                Dim t0 = Now.AddSeconds(-1)
                Ui.Dismissing(Sub() x.cmdWord.PerformClick())
                Dim doc = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").Select(Function(p) New IO.FileInfo(p)).Where(Function(i) i.LastWriteTime >= t0).OrderBy(Function(i) i.LastWriteTime).LastOrDefault()
                Assert.NotNull(doc)
                Dim text = IO.File.ReadAllText(doc.FullName)
                Assert.Contains("Punch check to API RP2A  LRFD", text)
                Assert.Contains("load transfer across the chord", text)
                Assert.DoesNotContain("Joint capacities", text)
                ' The joint form's own report goes on to its capacities and code check.
                Dim t1 = Now.AddSeconds(-1)
                Ui.Dismissing(Sub() j.mnuMSWord.PerformClick())
                Dim full = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").Select(Function(p) New IO.FileInfo(p)).Where(Function(i) i.LastWriteTime >= t1).OrderBy(Function(i) i.LastWriteTime).Last()
                Assert.Contains("Joint capacities", IO.File.ReadAllText(full.FullName))
                Dim printed = Ui.Dismissing(Sub() j.mnuPrint.PerformClick())
                Assert.True(printed.Texts.Count >= 2, String.Join("|", printed.Texts))
            Finally
                CloseAll(f)
            End Try
        End Sub
        ''' <summary>A joint saved through File > Save opens again with its values, through File > Open
        ''' and from the recent files.</summary>
        <Fact>
        Public Sub SavedJointOpensAgainThroughTheFileDialogsAndRecentList()
            Dim file = Ui.FileIn("api_lrfd_joint.txt")
            Dim f = Start()
            Try
                f.mnuAPIjoints.PerformClick()
                Ui.Pump()
                Dim j = ApiAisc2010lrfdUS.My.MyProject.Forms.frmApiPunchLRFD_1
                j.optJoint_Xwith.Checked = True
                j.txtInput_0.Text = "24"
                j.txtInput_1.Text = "0.75"
                j.txtInput_2.Text = "50"
                j.txtInput_3.Text = "65"
                j.txtInput_7.Text = "12"
                j.txtInput_8.Text = "0.5"
                j.txtInput_9.Text = "50"
                j.txtInput_10.Text = "100"
                j.txtInput_13.Text = "90"
                Ui.Pump()
                Dim cap = j.lbl_cap_1.Text
                Assert.True(Val(cap) > 0, j.lblerror.Text)
                Ui.WithFile(j.dlgSave, file, Sub() j.mnuSave.PerformClick())
                Assert.True(IO.File.Exists(file))
                j.optJoint_K.Checked = True
                j.txtInput_0.Text = "30"
                j.txtInput_7.Text = "10"
                Ui.WithFile(j.dlgOpen, file, Sub() j.mnuOpen.PerformClick())
                Ui.Pump()
                Assert.True(j.optJoint_Xwith.Checked)
                Assert.Equal("24", j.txtInput_0.Text)
                Assert.Equal("12", j.txtInput_7.Text)
                Assert.Equal(cap, j.lbl_cap_1.Text)
                j.optJoint_K.Checked = True
                j.txtInput_0.Text = "30"
                Ui.Pump()
                j.mnuFileM.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text.Contains("api_lrfd_joint.txt")).PerformClick()
                Ui.Pump()
                Assert.True(j.optJoint_Xwith.Checked)
                Assert.Equal("24", j.txtInput_0.Text)
                Assert.Equal(cap, j.lbl_cap_1.Text)
            Finally
                CloseAll(f)
            End Try
        End Sub
    End Class
End Namespace
