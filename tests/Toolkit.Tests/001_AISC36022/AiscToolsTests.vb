Imports Xunit

''' <summary>AISC 360 tools reached from the main form's menus.</summary>
<Collection("AISC 360")>
Public Class AiscToolsTests
    ''' <summary>A single angle (E5/F10/H2): a light axial load passes, a heavy one fails.</summary>
    <Fact>
    Public Sub SingleAngleLightPassesHeavyFails()
        Dim f = AiscMemberTests.StartForm()
        Try
            f.mnuAngleSection.PerformClick()
            Dim a = AiscMemberTests.Opened(Of AISC_360_22.frmAISC_360_16_angle)()
            a.txtE5_L1.Text = "1"
            a.txtE5_L2.Text = "1"
            a.txtPax.Text = "1"
            Assert.Equal(Color.LimeGreen, a.lblPassFail_11.BackColor)
            a.txtPax.Text = "5000"
            Assert.Equal(Color.Red, a.lblPassFail_11.BackColor)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>J10.1 flange local bending: IR = force / capacity shown.</summary>
    <Fact>
    Public Sub WebLocalLoadsRatioIsForceOverCapacity()
        Dim f = AiscMemberTests.StartForm()
        Try
            AiscMemberTests.PickSection(f, "W8X31")
            f.mnuWebCrippling.PerformClick()
            Dim w = AiscMemberTests.Opened(Of AISC_360_22.frmAISCwebCrushing)()
            w.txtFBForce.Text = "10"
            Dim cap = CDbl(w.lblFlangeBending2.Text)
            Assert.True(cap > 0)
            Assert.Equal(Format(10 / cap, "IR = 0.00"), w.lblIR_LFB.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' J10.4 web sidesway buckling, flange restrained (J10-6): Cr is 960,000 ksi while Mu stays
    ''' below the yield moment My = Sx Fy and 480,000 ksi from there on, so a Mu between Sx Fy
    ''' and Zx Fy gives half the capacity found with no moment.
    ''' </summary>
    <Fact>
    Public Sub WebSideswayBucklingCapacityHalvesAboveYieldMoment()
        Dim f = AiscMemberTests.StartForm()
        Try
            AiscMemberTests.PickSection(f, "W8X31")
            f.mnuWebCrippling.PerformClick()
            Dim w = AiscMemberTests.Opened(Of AISC_360_22.frmAISCwebCrushing)()
            Dim s = w.SectionObject
            w.chkWSBrestrained.Checked = True
            w.txtUnbracedL.Text = "60"
            w.txtFBForce.Text = "10"
            w.txtMua_WSB.Text = "0"
            Assert.Equal("Web capacity (J10-6) =", w.lblWSB1.Text)
            Dim elastic = CDbl(w.lblWSB2.Text)
            Assert.True(elastic > 0)
            w.txtMua_WSB.Text = Format((s.Smajor + s.Zmajor) / 2 * CDbl(w.txtFyf.Text), "0.0")
            Assert.InRange(CDbl(w.lblWSB2.Text), elastic / 2 - 0.02, elastic / 2 + 0.02)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' A web local loads design saved with W8X31 and reopened from the recent files after another
    ''' section (UC 254x254x73, larger root radius) was picked: the J10-6 capacity, which takes
    ''' ho = d - 2 tf - 2 r, comes back as it was saved.
    ''' </summary>
    <Fact>
    Public Sub WebLocalLoadsDesignReopensToTheSameCapacity()
        Dim f = AiscMemberTests.StartForm()
        Dim file = Ui.FileIn("aisc360_web_local_loads.txt")
        Try
            AiscMemberTests.PickSection(f, "W8X31")
            f.mnuWebCrippling.PerformClick()
            Dim w = AiscMemberTests.Opened(Of AISC_360_22.frmAISCwebCrushing)()
            w.chkWSBrestrained.Checked = True
            w.txtUnbracedL.Text = "60"
            w.txtFBForce.Text = "10"
            w.txtMua_WSB.Text = "0"
            Dim saved = w.lblWSB2.Text
            GetType(AISC_360_22.frmAISCwebCrushing).GetMethod("FileSave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w, {file})
            w.lstSections.SelectedIndex = w.lstSections.FindStringExact("UC 254x254x73")
            Assert.NotEqual(saved, w.lblWSB2.Text)
            w.mnuFileM.DropDownItems.OfType(Of ToolStripItem)().First(Function(m) m.Text.Contains(IO.Path.GetFileName(file))).PerformClick()
            Assert.Equal("W8X31", w.lblSection.Text)
            Assert.Equal(saved, w.lblWSB2.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' A web local loads design saved with the compression flange restrained (J10-6) reopens
    ''' restrained, with the same J10-6 capacity, after the box was unticked.
    ''' </summary>
    <Fact>
    Public Sub WebSideswayRestraintIsKeptWhenTheDesignIsReopened()
        Dim f = AiscMemberTests.StartForm()
        Dim file = Ui.FileIn("aisc360_web_restrained.txt")
        Try
            AiscMemberTests.PickSection(f, "W8X31")
            f.mnuWebCrippling.PerformClick()
            Dim w = AiscMemberTests.Opened(Of AISC_360_22.frmAISCwebCrushing)()
            w.chkWSBrestrained.Checked = True
            w.txtUnbracedL.Text = "60"
            w.txtFBForce.Text = "10"
            w.txtMua_WSB.Text = "0"
            Dim saved = w.lblWSB2.Text
            Ui.WithFile(w.dlgFileSave, file, Sub() w.mnuFileSaveInputData.PerformClick())
            w.chkWSBrestrained.Checked = False
            Ui.WithFile(w.dlgFileOpen, file, Sub() w.mnuFileOpenInputData.PerformClick())
            Assert.True(w.chkWSBrestrained.Checked)
            Assert.Equal("Web capacity (J10-6) =", w.lblWSB1.Text)
            Assert.Equal(saved, w.lblWSB2.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' Tee 250 x 200 mm, flange 12, stem 10, Fy 345 MPa: the shear ratio is Vr/Vc, so 100 kN
    ''' passes and ten times that fails with ten times the ratio.
    ''' </summary>
    <Fact>
    Public Sub TeeSectionShearCheck()
        Dim f = AiscMemberTests.StartForm()
        Try
            f.mnuTeeSection.PerformClick()
            Dim t = AiscMemberTests.Opened(Of frmAISC360_Tee)()
            t.optUnits_SI.Checked = True
            t.txtTeeIn_0.Text = "250"
            t.txtTeeIn_1.Text = "200"
            t.txtTeeIn_2.Text = "12"
            t.txtTeeIn_3.Text = "10"
            t.txtIn_0.Text = "345"
            t.txtIn_6.Text = "100"
            Dim light = CDbl(t.lblCodeCheck_4.Text)
            Assert.InRange(light, 0.01, 0.99)
            t.txtIn_6.Text = "1000"
            Dim heavy = CDbl(t.lblCodeCheck_4.Text)
            Assert.True(heavy > 1.0)
            Assert.InRange(heavy, light * 10 - 0.1, light * 10 + 0.1)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' Prying (Manual 15th ed., LRFD): tnp = sqrt(4 T b' / (phi p Fu)) with b' = b - db/2:
    ''' sqrt(4 x 10 x 1.125 / (0.9 x 3 x 65)) = 0.51 in.
    ''' </summary>
    <Fact>
    Public Sub BoltPryingThicknessByHand()
        Dim f = AiscMemberTests.StartForm()
        Try
            f.mnuBoltPryingForces.PerformClick()
            Dim b = AiscMemberTests.Opened(Of AISC_360_22.frmBoltPrying_15Ed)()
            b.optDesign_LRFD.Checked = True
            Dim v = {"65", "10", "1.5", "0.75", "3", "3", "1.5", "0.8125", "20", "0.625"}
            Dim boxes = {b.txtInput_0, b.txtInput_1, b.txtInput_2, b.txtInput_3, b.txtInput_4, b.txtInput_5, b.txtInput_6, b.txtInput_7, b.txtInput_8, b.txtInput_9}
            For i = 0 To 9
                boxes(i).Text = v(i)
            Next
            Assert.Equal("0.51", b.lblTnp9_17ab.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub
End Class

''' <summary>Torsion to Design Guide 9 (W section, case 1: torque at the free end).</summary>
<Collection("AISC 360")>
Public Class AiscTorsionTests
    Private Shared Function MaxIR(t As AISC_360_22.frmTorsionDev) As Double
        Return t.dgvResults.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Max(Function(r) CDbl(r.Cells(4).Value))
    End Function

    ''' <summary>With no bending at the check point the stresses, and so the ratio, scale with the torque.</summary>
    <Fact>
    Public Sub TorsionRatioScalesWithTorque()
        Dim f = AiscMemberTests.StartForm()
        Try
            Dim opening = Ui.Dismissing(Sub() f.mnuTorsionUBChannel.PerformClick())
            Assert.Empty(opening.Texts) ' the grade is known before the section list fills
            Dim t = AiscMemberTests.Opened(Of AISC_360_22.frmTorsionDev)()
            Dim item = t.lsvLoadCases.Items(1)
            t.lsvLoadCases.FocusedItem = item
            item.Selected = True
            t.txtSpan.Text = "10"
            t.txtTorque.Text = "1"
            t.dgvFlexPoints.Rows.Add("5", "0", "0")
            Ui.Dismissing(Sub() AiscMemberTests.Press(t.btnRunCheck))
            Dim light = MaxIR(t)
            Assert.InRange(light, 0.01, 0.99)
            t.txtTorque.Text = "10"
            Ui.Dismissing(Sub() AiscMemberTests.Press(t.btnRunCheck))
            Dim heavy = MaxIR(t)
            Assert.InRange(heavy, light * 10 - 0.1, light * 10 + 0.1)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' Two check points at one distance, each side of a point load (shear +1 and -1 kip): the
    ''' check runs and lists both.
    ''' </summary>
    <Fact>
    Public Sub TwoCheckPointsAtOneDistance()
        Dim f = AiscMemberTests.StartForm()
        Try
            Ui.Dismissing(Sub() f.mnuTorsionUBChannel.PerformClick())
            Dim t = AiscMemberTests.Opened(Of AISC_360_22.frmTorsionDev)()
            Dim item = t.lsvLoadCases.Items(1)
            t.lsvLoadCases.FocusedItem = item
            item.Selected = True
            t.txtSpan.Text = "10"
            t.txtTorque.Text = "1"
            t.dgvFlexPoints.Rows.Add("5", "0", "1")
            t.dgvFlexPoints.Rows.Add("5", "0", "-1")
            Ui.Dismissing(Sub() AiscMemberTests.Press(t.btnRunCheck))
            Assert.Equal(2, t.dgvResults.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
            Assert.InRange(MaxIR(t), 0.01, 0.99)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' "Run 2D analysis" opens the beam form with the span (10 ft); a UDL of 1 kip/ft over it
    ''' gives the largest moment wL^2/8 = 12.50 kip-ft at mid-span.
    ''' </summary>
    <Fact>
    Public Sub Run2DAnalysisOpensTheBeamForm()
        Dim f = AiscMemberTests.StartForm()
        Try
            Ui.Dismissing(Sub() f.mnuTorsionUBChannel.PerformClick())
            Dim t = AiscMemberTests.Opened(Of AISC_360_22.frmTorsionDev)()
            Dim item = t.lsvLoadCases.Items(1)
            t.lsvLoadCases.FocusedItem = item
            item.Selected = True
            t.txtSpan.Text = "10"
            t.txtTorque.Text = "1"
            AiscMemberTests.Press(t.btnRun2Danalysis)
            Dim b = AiscMemberTests.Opened(Of AISC_360_22.frmBeamAnalysisTorsion)()
            Assert.Equal("Span = 10  ft", b.lblSpan.Text)
            AiscMemberTests.ClickOn(b.img_UDL)
            b.txt_load_w_1.Text = "1"
            b.txt_dist_l_0.Text = "0"
            b.txt_dist_l_1.Text = "10"
            b.cmd_add_load.PerformClick()
            Assert.Equal("12.50", b.lbl_moment.Text)
            Assert.Equal("5.00", b.lbl_dist.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub
End Class

''' <summary>HSS joints to Chapter K.</summary>
<Collection("AISC 360")>
Public Class AiscJointTests
    ''' <summary>
    ''' A T joint of RHS, brace axial load only: chord-wall plastification (2-2) governs,
    ''' Pc = Fy t^2 [2 eta / (1 - beta) + 4 / sqrt(1 - beta)] Qf / sin(theta) = 46 x 0.25 x
    ''' (2 + 5.657) = 88.05 kips (the bracket terms add), and the ratio is 10 / 88.05 = 0.11.
    ''' </summary>
    <Fact>
    Public Sub RhsTJointChordWallPlastificationByHand()
        Dim f = AiscMemberTests.StartForm()
        Try
            f.mnuChaptK_joints.PerformClick()
            Dim j = AiscMemberTests.Opened(Of AISC_360_22.frmAISC360_22_joints)()
            j.optUnits_US.Checked = True
            j.optSectionRHS.Checked = True
            j.optUserSection.Checked = True
            j.optJoint_0.Checked = True
            j.txtIn_01.Text = "8" : j.txtIn_02.Text = "8" : j.txtIn_03.Text = "0.5" : j.txtIn_04.Text = "46"
            j.txtIn_11.Text = "4" : j.txtIn_12.Text = "4" : j.txtIn_13.Text = "0.25" : j.txtIn_15.Text = "90"
            j.txtIn_Lend.Text = "20"
            j.txtIn_16.Text = "10"
            Assert.Equal("Pc 1    = 88.05   (2-2)", j.lblOut_5.Text)
            Assert.Equal("0.11", j.lblRes_14.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>Opens the joint form for a round-section K gap joint in US units.</summary>
    Private Shared Function OpenCircularKGap() As AISC_360_22.frmAISC360_22_joints
        Dim f = AiscMemberTests.StartForm()
        f.mnuChaptK_joints.PerformClick()
        Dim j = AiscMemberTests.Opened(Of AISC_360_22.frmAISC360_22_joints)()
        j.optUnits_US.Checked = True
        j.optSectionCHS.Checked = True
        j.optUserSection.Checked = True
        j.optJoint_2.Checked = True
        Return j
    End Function

    ''' <summary>
    ''' A round K gap joint whose brace 2 is the compression brace: the brace 2 row shows brace 2's
    ''' own ratio, Pr 2 / Pc 2, and the brace 1 row brace 1's (Pc values as listed beside them).
    ''' </summary>
    <Fact>
    Public Sub CircularKGapBraceTwoInCompressionShowsItsOwnRatio()
        Try
            Dim j = OpenCircularKGap()
            j.txtIn_01.Text = "10" : j.txtIn_03.Text = "0.5" : j.txtIn_04.Text = "46"
            j.txtIn_11.Text = "5" : j.txtIn_13.Text = "0.25" : j.txtIn_15.Text = "45" : j.txtIn_16.Text = "-10"
            j.txtIn_21.Text = "8" : j.txtIn_23.Text = "0.4" : j.txtIn_25.Text = "45" : j.txtIn_26.Text = "50"
            j.txtIn_gap.Text = "1"
            j.txtIn_Lend.Text = "30"
            Dim pc1 = Val(j.lblOut_5.Text.Split("="c)(1))
            Dim pc2 = Val(j.lblOut_6.Text.Split("="c)(1))
            Assert.True(pc1 > 0 And pc2 > 0, j.lblOut_5.Text & " / " & j.lblOut_6.Text)
            Assert.Equal("Brace 2", j.lblRes_20.Text)
            Assert.Equal((50 / pc2).ToString("0.00  +"), j.lblRes_21.Text)
            Assert.Equal("Brace 1", j.lblRes_10.Text)
            Assert.Equal((10 / pc1).ToString("0.00  +"), j.lblRes_11.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' K1.3 end distance of a round chord, l_end >= D (1.25 - beta / 2) with D the chord diameter:
    ''' with D = 10, brace 1 (beta 0.5) needs 10 and brace 2 (beta 0.8) needs 8.5. An end distance
    ''' of 9 fails brace 1 only, and the joint's strengths are halved.
    ''' </summary>
    <Fact>
    Public Sub CircularKGapShortEndDistanceHalvesStrength()
        Try
            Dim j = OpenCircularKGap()
            j.txtIn_01.Text = "10" : j.txtIn_03.Text = "0.5" : j.txtIn_04.Text = "46"
            j.txtIn_11.Text = "5" : j.txtIn_13.Text = "0.25" : j.txtIn_15.Text = "45" : j.txtIn_16.Text = "20"
            j.txtIn_21.Text = "8" : j.txtIn_23.Text = "0.4" : j.txtIn_25.Text = "45" : j.txtIn_26.Text = "-20"
            j.txtIn_gap.Text = "1"
            j.txtIn_Lend.Text = "30"
            Dim pc1 = Val(j.lblOut_5.Text.Split("="c)(1))
            Dim pc2 = Val(j.lblOut_6.Text.Split("="c)(1))
            Assert.True(pc1 > 0 And pc2 > 0, j.lblOut_5.Text & " / " & j.lblOut_6.Text)
            j.txtIn_Lend.Text = "9"
            Assert.Equal(pc1 / 2, Val(j.lblOut_5.Text.Split("="c)(1)), 2)
            Assert.Equal(pc2 / 2, Val(j.lblOut_6.Text.Split("="c)(1)), 2)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' Round K gap joint with braces wider than the chord less two walls (Db = 9.5 > D - 2t = 9):
    ''' punching shear (K3-1) does not apply, so each brace keeps its positive K3-4/K3-5 strength.
    ''' </summary>
    <Fact>
    Public Sub CircularKGapWideBracesKeepPositiveStrength()
        Try
            Dim j = OpenCircularKGap()
            j.txtIn_01.Text = "10" : j.txtIn_03.Text = "0.5" : j.txtIn_04.Text = "46"
            j.txtIn_11.Text = "9.5" : j.txtIn_13.Text = "0.5" : j.txtIn_15.Text = "45" : j.txtIn_16.Text = "20"
            j.txtIn_21.Text = "9.5" : j.txtIn_23.Text = "0.5" : j.txtIn_25.Text = "45" : j.txtIn_26.Text = "-20"
            j.txtIn_gap.Text = "1.2"
            j.txtIn_Lend.Text = "30"
            Assert.StartsWith("Pc 1", j.lblOut_5.Text)
            Assert.True(Val(j.lblOut_5.Text.Split("="c)(1)) > 0, j.lblOut_5.Text)
            Assert.True(Val(j.lblOut_6.Text.Split("="c)(1)) > 0, j.lblOut_6.Text)
            Assert.DoesNotContain("(K3-1)", j.lblOut_5.Text & j.lblOut_6.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' Table K3.2A limits the brace walls of an RHS T joint to B/t <= 35: a 8 x 8 x 0.2 brace
    ''' (B/t = 40) on a stocky chord makes the check invalid and no strength is shown.
    ''' </summary>
    <Fact>
    Public Sub RhsTJointSlenderBraceIsOutsideTableLimits()
        Dim f = AiscMemberTests.StartForm()
        Try
            f.mnuChaptK_joints.PerformClick()
            Dim j = AiscMemberTests.Opened(Of AISC_360_22.frmAISC360_22_joints)()
            j.optUnits_US.Checked = True
            j.optSectionRHS.Checked = True
            j.optUserSection.Checked = True
            j.optJoint_0.Checked = True
            j.txtIn_01.Text = "10" : j.txtIn_02.Text = "10" : j.txtIn_03.Text = "0.5" : j.txtIn_04.Text = "46"
            j.txtIn_11.Text = "8" : j.txtIn_12.Text = "8" : j.txtIn_13.Text = "0.2" : j.txtIn_15.Text = "90"
            j.txtIn_Lend.Text = "20"
            j.txtIn_16.Text = "-10"
            Assert.Equal("Table K3.2A. Some limits exceeded", j.lblerror.Text)
            Assert.Contains("B/t (tension) = 40.00 > 35", j.txtMessages.Text)
            Assert.Equal("", j.lblOut_5.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' The 360-16 joint screen, RHS T joint, chord 8 x 8 x 0.5, brace 4 x 4 x 0.1875 (Fy 46 ksi,
    ''' LRFD), brace in compression: the brace's uneven-load yielding, 0.95 x 46 x 0.1875 x (2 x 4 +
    ''' 2 x 4 - 4 x 0.1875) = 124.95 kips, is below punching shear (170.43) and the chord web
    ''' limits, so it governs.
    ''' </summary>
    <Fact>
    Public Sub Rhs16TJointThinBraceGovernedByUnevenLoad()
        Dim j As New AISC_360_16_10.frmAISC360_16_joints
        Try
            j.DesignMethod = "LRFD"
            j.Units = "US"
            j.Show()
            Ui.Pump()
            j.optUnits_US.Checked = True
            j.optSectionRHS.Checked = True
            j.optUserSection.Checked = True
            j.optJoint_0.Checked = True
            j.txtIn_01.Text = "8" : j.txtIn_02.Text = "8" : j.txtIn_03.Text = "0.5" : j.txtIn_04.Text = "46"
            j.txtIn_11.Text = "4" : j.txtIn_12.Text = "4" : j.txtIn_13.Text = "0.1875" : j.txtIn_14.Text = "46" : j.txtIn_15.Text = "90"
            j.txtIn_Lend.Text = "20"
            j.txtIn_16.Text = "10"
            Assert.Equal("Pc 1    = 124.95   (360-10 (K2-12))", j.lblOut_5.Text)
        Finally
            j.Dispose()
        End Try
    End Sub
End Class

''' <summary>The tee screen's member check (H2-1 for a tee whose flange holds nearly all of Iy).</summary>
<Collection("AISC 360")>
Public Class AiscTeeTests
    ''' <summary>
    ''' Tee 250 x 200 mm, flange 12, stem 10, Fy 345 MPa, LRFD, in tension only: Ag = 200 x 12 +
    ''' 238 x 10 = 4780 mm2, phi.Pn = 0.9 x 345 x 4780 = 1484.19 kN, so Pr = -742.1 kN gives
    ''' fa/Fa = 0.50 (a magnitude, not -0.50).
    ''' </summary>
    <Fact>
    Public Sub TeeInTensionCountsItsAxialRatio()
        Dim f = AiscMemberTests.StartForm()
        Try
            f.mnuTeeSection.PerformClick()
            Dim t = AiscMemberTests.Opened(Of frmAISC360_Tee)()
            t.optUnits_SI.Checked = True
            t.txtTeeIn_0.Text = "250"
            t.txtTeeIn_1.Text = "200"
            t.txtTeeIn_2.Text = "12"
            t.txtTeeIn_3.Text = "10"
            t.txtIn_0.Text = "345"
            t.txtIn_4.Text = "-742.1"
            Assert.StartsWith("H2-1", t.lblCodeCheck_5.Text)
            Assert.Equal("0.50", t.lblCodeCheck_9.Text)
        Finally
            AiscMemberTests.CloseAll()
        End Try
    End Sub
End Class
