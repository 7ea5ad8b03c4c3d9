Imports Xunit
Imports RoarkRings

Namespace RoarkRingsTests

    ''' <summary>
    ''' The ring program behind its start (ROARK1.Main: licence step, then the default variables),
    ''' driven through the batch mode, the Roark ring geometry form and the 2D ring forms.
    ''' A ring of 10 m outside diameter with a 200 x 20 web and a 300 x 20 outer flange.
    ''' </summary>
    Public Class RoarkRingsTests

        ''' <summary>A click on a picture, as the user gives it.</summary>
        Private Shared Sub ClickOn(c As Control)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        End Sub

        Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
            Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
        End Function

        Private Shared Sub StartUp()
            Environment.CurrentDirectory = BinDir
            ' fresh forms for every test
            With RoarkRings.My.MyProject.Forms
                .frmBatchMode = Nothing
                .frm_geometry = Nothing
                .frm_section = Nothing
                .frm_calc_forces = Nothing
                .frmSectionStresses = Nothing
            End With
            ROARK1.Main()
        End Sub

        Private Shared Function BatchFile(mode As String, extra As String, loads As String) As String
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "roark_" & mode & ".ris")
            IO.File.WriteAllText(file,
                "* test ring" & vbLf & mode & vbLf & "Test ring" & vbLf & "355   * allowable" & vbLf & "10000  * OD" & vbLf &
                "300 20   * outer flange" & vbLf & "200 20   * web" & vbLf & "0 0   * inner flange" & vbLf & extra &
                "LOADCOMB opposite loads" & vbLf & loads & vbLf)
            Return file
        End Function

        Private Shared Function RunBatch(file As String) As frmBatchMode
            Dim b = RoarkRings.My.MyProject.Forms.frmBatchMode
            b.Show()
            Pump()
            b.txtBatchFile.Text = file
            Dismissing(Sub() b.cmdRunBatch.PerformClick())
            Return b
        End Function

        <Fact>
        Public Sub BatchRoarkRingMomentsMatchRoarksClosedForm()
            StartUp()
            ' Roark case 2 with theta = 90: equal radial loads of 100 kN at 3 and 9 o'clock
            Dim b = RunBatch(BatchFile("ROARK", "", "2  100  90  0  0"))
            Try
                Assert.Contains("Maximum stress in ring", b.txtResult.Text)
                Dim R = ROARK1.gcRing.RadiusToCentroid
                Dim k2 = ROARK1.gcRing.FactorK2
                ' at 12 o'clock, midway between the loads: M = -W R / pi (pi/2 - k2)
                ' (-W R (1/2 - 1/pi) for a thin ring, k2 = 1)
                Dim m0 = -100 * R / Math.PI * (Math.PI / 2 - k2)
                Assert.Equal(m0, ROARK1.moment_tot(0), 3)
                Assert.True(Math.Abs(m0 / (-100 * R * (0.5 - 1 / Math.PI)) - 1) < 0.02)
                ' at the load (90 degrees, point 18 of 72): M = m0 + W R / 2  (W R / pi for a thin ring)
                Assert.Equal(m0 + 100 * R / 2, ROARK1.moment_tot(18), 3)
                ' the moment is symmetric about the load axis
                Assert.Equal(ROARK1.moment_tot(18), ROARK1.moment_tot(54), 3)
            Finally
                b.Close()
            End Try
        End Sub

        <Fact>
        Public Sub BatchRoarkCase9KeepsTheHorizontalForceConstant()
            StartUp()
            ' case 9, a vertical distributed load from theta = 120 degrees to the bottom: with no
            ' horizontal load the horizontal force N cos x - V sin x is the same at every section
            Dim b = RunBatch(BatchFile("ROARK", "", "9  100  120  0  0"))
            Try
                Assert.Contains("Maximum stress in ring", b.txtResult.Text)
                Dim h0 = ROARK1.axial_tot(0)
                For i = 0 To 36
                    Dim x = i * Math.PI / 36
                    Assert.Equal(h0, ROARK1.axial_tot(i) * Math.Cos(x) - ROARK1.shear_tot(i) * Math.Sin(x), 6)
                Next
            Finally
                b.Close()
            End Try
        End Sub

        <Fact>
        Public Sub Batch2DRestraintPastTheLastNode()
            StartUp()
            ' 357 degrees lies between the last node (355 degrees) and 360: the support goes to node 72
            Dim b = RunBatch(BatchFile("2D", "RESTRAINT" & vbLf & "357   Fix" & vbLf, "91  100  0  0  0"))
            Try
                ' the reaction row of the support at 357: it carries the whole 100 kN, and its moment is
                ' the load times the lever R sin 5 = 0.431 m of node 72 (none at node 1, under the load)
                Dim f = b.txtResult.Text.Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries).First(Function(l) l.StartsWith("357.0")).Split(vbTab)
                Assert.Equal(100.0, Math.Abs(Double.Parse(f(2), Globalization.CultureInfo.InvariantCulture)), 1)
                Assert.Equal(43.1, Math.Abs(Double.Parse(f(3), Globalization.CultureInfo.InvariantCulture)), 1)
            Finally
                b.Close()
            End Try
        End Sub

        <Fact>
        Public Sub Batch2DRingGivesReactionsAndViews()
            StartUp()
            Dim file = BatchFile("2D", "RESTRAINT" & vbLf & "180   Fix" & vbLf, "91  100  0  0  0")
            Dim b = RunBatch(file)
            Try
                Dim r = b.txtResult.Text
                Assert.Contains("Reactions", r)
                ' a 100 kN vertical load at the top carried by the fixed support at the bottom
                Dim line = r.Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries).First(Function(l) l.StartsWith("180.0"))
                Assert.Equal(100.0, Math.Abs(Double.Parse(line.Split(vbTab)(2), Globalization.CultureInfo.InvariantCulture)), 1)
                b.cmdViewInputFile.PerformClick()
                b.cmdViewOutputFile.PerformClick()
                Pump()
                Dim editors = Application.OpenForms.OfType(Of RoarkRings.frmMainTextEditor)().ToList()
                Assert.Equal(2, editors.Count)
                Assert.Contains("RESTRAINT", editors(0).rtbDoc.Text)
                Assert.Contains("Reactions", editors(1).rtbDoc.Text)
                editors.ForEach(Sub(x) x.Close())
            Finally
                b.Close()
            End Try
        End Sub

        <Fact>
        Public Sub GeometrySectionPropertiesOpenAndResults()
            StartUp()
            A_2D = False
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "roark_section.txt")
            IO.File.WriteAllText(file, "13b" & vbLf & "250" & vbLf & "20" & vbLf & "200" & vbLf & "20" & vbLf & "0" & vbLf & "0" & vbLf & "5000" & vbLf)
            ' the file is on the recent sections list
            SaveSetting("Roark_MRU", "Sections", "FileName1", file)
            Dim g = RoarkRings.My.MyProject.Forms.frm_geometry
            g.Show()
            Pump()
            Try
                g.mnuFile.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text.Contains("roark_section.txt")).PerformClick()
                Pump()
                Assert.Equal("250", g.txt_sect0.Text)
                ' area = 250 x 20 + 200 x 20 = 9000 mm2
                Assert.Equal("9000", g.lbl_sect_area.Text)
                g.txt_sect0.Text = "300"
                Assert.Equal("10000", g.lbl_sect_area.Text)
                Assert.True(g.cmd_view_plots.Enabled)

                ' the section file in the layout the open reads
                ROARK1.SectionSave(file)
                Assert.Equal({"13b", "300", "20", "200", "20", "0", "0", "5000"}, IO.File.ReadAllLines(file))

                g.mnuResults_2.PerformClick()
                Pump()
                Dim ring = Application.OpenForms.OfType(Of frmRingData)().Last()
                Assert.Contains("ring properties", ring.txtData.Text)
                ring.Close()
                g.mnuResults_4.PerformClick()
                Pump()
                Dim ss = Application.OpenForms.OfType(Of frmSectionStresses)().Single()
                Assert.Equal(72, ss.lstSections.Items.Count)
                ss.lstSections.SelectedIndex = 0
                Assert.NotEqual("", ss.txtStresses.Text)
                ss.Close()
                Dim seen = Dismissing(Sub() g.mnuResults_3.PerformClick())
                Assert.Contains(seen.Texts, Function(t) t.StartsWith("Shear stress factors"))
            Finally
                g.Close()
            End Try
        End Sub

        <Fact>
        Public Sub SectionShapeChangeDropsTheOldFlanges()
            StartUp()
            A_2D = True
            redim_arrays()
            Dim s = RoarkRings.My.MyProject.Forms.frm_section
            s.Show()
            Pump()
            Dim webOnly = Function()
                              ClickOn(s.Pic_sec_1)
                              s.txt_sect2.Text = "200"
                              s.txt_sect3.Text = "20"
                              Return gcRing.StressFactorsAll.Cast(Of Double)().ToArray()
                          End Function
            Try
                s.txt_sect6.Text = "5000"
                Dim fresh = webOnly()
                ' a section with both flanges, then the web-only shape: the ring is the web alone
                ClickOn(s.Pic_sec_15)
                s.txt_sect0.Text = "300"
                s.txt_sect1.Text = "20"
                s.txt_sect2.Text = "200"
                s.txt_sect3.Text = "20"
                s.txt_sect4.Text = "250"
                s.txt_sect5.Text = "20"
                Assert.NotEqual(fresh, gcRing.StressFactorsAll.Cast(Of Double)().ToArray())
                Assert.Equal(fresh, webOnly())
            Finally
                s.Close()
            End Try
        End Sub

        <Fact>
        Public Sub TwoDRingAnalysisFromTheForms()
            StartUp()
            A_2D = True
            redim_arrays()
            Dim s = RoarkRings.My.MyProject.Forms.frm_section
            s.Show()
            Pump()
            ClickOn(s.Pic_sec_13b)
            s.txt_sect0.Text = "300"
            s.txt_sect1.Text = "20"
            s.txt_sect2.Text = "200"
            s.txt_sect3.Text = "20"
            s.txt_sect6.Text = "5000"
            s.cmd_to_analysis.PerformClick()
            Pump()
            Dim c = RoarkRings.My.MyProject.Forms.frm_calc_forces

            Try
                ' a fixed support at the bottom node (180 degrees, node 37 of 72)
                ClickOn(c.img_support3)
                c.lst_nodes.SelectedIndex = 37
                c.cmd_add_supp.PerformClick()
                Assert.Equal(1, CInt(gNumbReleases))
                Assert.Equal(123, CInt(gRS_supp_cond(1)))
                ' the load: 91 (a Y force) of 100 kN at the top node, set as the batch mode sets it
                ' (the form's "New load case" button is hidden in its designer)
                ReDim comb_(1, 6)
                array_count = 1
                comb_(1, 1) = 1
                comb_(1, 2) = 91
                comb_(1, 3) = 100
                Assert.Equal(1, CInt(array_count))
                c.cmd_analyse.PerformClick()
                ' the support carries the whole load
                Assert.Equal(100.0, Math.Abs(g2Dreactions(1, 2)), 1)
                Assert.Equal(2, c.lst_reactions.Items.Count)
                Assert.NotEqual(" ", c.lbl_max_comb.Text)
                Dismissing(Sub() c.cmd_view_plots.PerformClick())
                c.cmd_von_mises.PerformClick()
                Pump()
                Dim vm = Application.OpenForms.OfType(Of frm_vonmises)().Single()
                Assert.Contains("von Mises", vm.txtStresses.Text)
                vm.Close()
            Finally
                c.Close()
                s.Close()
            End Try
        End Sub

    End Class
End Namespace
