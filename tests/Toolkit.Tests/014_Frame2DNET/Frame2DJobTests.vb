Imports Xunit
Imports Frame2D_NET

''' <summary>
''' Frame2D's jobs on a fixed-base portal frame (5 m columns, 8 m beam, UB 203x133x25), drawn on
''' the structure screen, with a 10 kN/m load down the beam.
''' </summary>
Public Class Frame2DJobTests
    Implements IDisposable

    Private ReadOnly Forms As Object = Frame2D_NET.My.MyProject.Forms

    Public Sub Dispose() Implements IDisposable.Dispose
        FormReset.DisposeDefaultForms(Forms)
    End Sub

    Private Function Rows(g As DataGridView) As Integer
        Return g.Rows.Count - If(g.AllowUserToAddRows, 1, 0)
    End Function

    ''' <summary>Draws the portal (or opens the structure file given) and gives every member the
    ''' library section.</summary>
    Private Function Geometry(Optional path As String = Nothing) As frm2DGeometry
        If path IsNot Nothing Then SaveSetting("EngineersToolkit", "Wave_lastfiles", "FileName1", path)
        Dim f = Frame2D_NET.My.MyProject.Forms.frm2DStructure
        Frame2DUi.StartNew(f)
        If path Is Nothing Then Frame2DUi.DrawPortal(f) Else Frame2DUi.OpenRecent(f.mnuFileM, path)
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Dim g = Frame2D_NET.My.MyProject.Forms.frm2DGeometry
        Frame2DUi.GiveSection(g.grid_geometry, g.optUnitsmetres, g.lst_sections, "UB 203x133x25")
        Return g
    End Function

    ''' <summary>Loading screen: a UDL of 10 kN/m down the beam (or another member, axes and end b),
    ''' no self weight, then analysis.</summary>
    Private Function Analysed(Optional memb As String = "2", Optional gl As String = "G", Optional xy As String = "Y", Optional b As String = "8", Optional path As String = Nothing) As frm2DResults
        Dim g = Geometry(path)
        Ui.Dismissing(Sub() g.cmd_to_loading.PerformClick())
        Dim l = Frame2D_NET.My.MyProject.Forms.frm2DLoading
        l.chkSelfWeight.Checked = False
        l.cmdClearMemberLoads.PerformClick()
        l.cmdClearNodeLoads.PerformClick()
        Frame2DUi.Click(l.img_memb_load_1, 5, 5)
        Dim row = l.grid_memb_loads.Rows(0)
        row.Cells(1).Value = memb : row.Cells(3).Value = gl : row.Cells(4).Value = xy
        row.Cells(5).Value = "-10" : row.Cells(6).Value = "0" : row.Cells(7).Value = "-10" : row.Cells(8).Value = b
        Ui.Dismissing(Sub() l.cmd_analyse.PerformClick(), DialogResult.Yes)
        Return Frame2D_NET.My.MyProject.Forms.frm2DResults
    End Function

    <Fact>
    Public Sub FrameIsDrawnOnTheTorreZaStructureScreen()
        Dim f = Frame2D_NET.My.MyProject.Forms.frm2DStructure
        Frame2DUi.StartNew(f)
        Frame2DUi.DrawPortal(f)
        Assert.Equal(4, Rows(f.grid_Nodes))
        Assert.Equal(3, Rows(f.grid_Members))
        Assert.Equal(2, Rows(f.grid_Supports))
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Assert.True(Frame2D_NET.My.MyProject.Forms.frm2DGeometry.Visible)
    End Sub

    ''' <summary>File > print of the structure (print dialog OK, sheet header's Print), then
    ''' Next: the member screen opens.</summary>
    <Fact>
    Public Sub StructurePrintThenNextOpensTheMemberScreen()
        Dim f = Frame2D_NET.My.MyProject.Forms.frm2DStructure
        Frame2DUi.StartNew(f)
        Frame2DUi.DrawPortal(f)
        Dim before = Frame2DUi.Pdfs()
        Ui.Dismissing(Function()
                          f.mnuPrint.PerformClick()
                          Return Nothing
                      End Function, DialogResult.OK, AddressOf Frame2DUi.PressPrint)
        Assert.NotEmpty(Frame2DUi.NewPdfs(before))
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Assert.True(Frame2D_NET.My.MyProject.Forms.frm2DGeometry.Visible)
    End Sub

    <Fact>
    Public Sub MembersTakeTheLibrarySection()
        Dim g = Geometry()
        Assert.Equal(0.0032, CDbl(mod2D.gcolMembers(2).Area), 4)
        Assert.Equal(205000000.0, mod2D.gE_Young)
        Assert.Equal("UB 203x133x25", Trim(CStr(g.grid_geometry.Rows(1).Cells(5).Value)))
    End Sub

    <Fact>
    Public Sub BeamLoadIsCarriedHalfToEachBase()
        Dim r = Analysed()
        Assert.True(r.Visible)
        Dim react = Frame2DUi.Reactions(Frame2DUi.AnalysisOutput(mod_2D_mainW.gs_SaveDir))
        ' 80 kN on a symmetric frame: 40 kN up at each base, base shears equal and opposite.
        Assert.Equal(40.0, react(1)(1), 1)
        Assert.Equal(40.0, react(4)(1), 1)
        Assert.Equal(0.0, react(1)(0) + react(4)(0), 2)
        ' Fixed-base portal, UDL on the beam, k = (Ib/L)/(Ic/h) = 5/8: base shear H = wL²/(4h(k+2))
        ' = 640/52.5 = 12.19 kN and base moment wL²/(12(k+2)) = 20.32 kNm (axial strain aside).
        Assert.Equal(12.19, Math.Abs(react(1)(0)), 1)
        Assert.Equal(20.32, Math.Abs(react(1)(2)), 0)
        Assert.Equal(1, mod2D.gcolMemberLoads.Count)
    End Sub

    <Fact>
    Public Sub AnalysedStructureReopensFromTheLoadingRecentList()
        Dim r = Analysed()
        r.cmd_to_loading.PerformClick()
        Ui.Pump()
        Dim l = Frame2D_NET.My.MyProject.Forms.frm2DLoading
        ' The analysis saved the structure with its loads and put the file on the recent list.
        Frame2DUi.OpenRecent(l.mnuFileM, "tk_safe.dat")
        Dim f = Frame2D_NET.My.MyProject.Forms.frm2DStructure
        Assert.True(f.Visible)
        Assert.EndsWith("tk_safe.dat", f.lblStructureFile_1.Text)
        Assert.Equal(4, mod2D.gcolNodes.Count)
        Assert.Equal(1, mod2D.gcolMemberLoads.Count)
        Assert.Equal(-10.0, CDbl(mod2D.gcolMemberLoads(1).val1))
        Assert.Equal(0.0032, CDbl(mod2D.gcolMembers(2).Area), 4)
    End Sub

    <Fact>
    Public Sub ResultsPlotAndMemberPlot()
        Dim r = Analysed()
        For Each c In {r.chkMoment, r.chkShear, r.chkAxial, r.chkDeflections}
            c.Checked = True
            Ui.Pump()
            Assert.NotNull(r.pic_plots.Image)
            c.Checked = False
        Next
        r.txt_memb.Text = "2"
        Dim plot = Ui.Dismissing(Sub() r.cmd_member_plot.PerformClick())
        Assert.Equal("", r.memb_lbl_error.Text)
        Assert.Single(plot.Texts)
    End Sub

    ''' <summary>A UDL of 10 kN/m along the left column's own axis (local X, down the column): its
    ''' axial force falls by 10 kN/m * 5 m = 50 kN from base to top, and at the top it is the force the
    ''' analysis gives that end.</summary>
    <Fact>
    Public Sub AxialLoadAlongAColumnChangesItsAxialForce()
        Dim r = Analysed("1", "L", "X", "5")
        r.txt_memb.Text = "1"
        Ui.Dismissing(Sub() r.cmd_member_plot.PerformClick())
        Dim n = mod2D.g2DNpts
        Assert.Equal(50.0, mod2D.gAxial_plot(1, 0) - mod2D.gAxial_plot(1, n), 3)
        Assert.Equal(-mod2D.gAxial(1, 2), mod2D.gAxial_plot(1, n), 3)
    End Sub

    ''' <summary>The portal with its right column raised to 11 m, so the beam climbs 6 m over 8 m (10 m
    ''' long, cos 0.8, sin 0.6), under 10 kN/m down (global Y) along it: 10 * 0.8 * 0.6 = 4.8 kN/m
    ''' acts along the beam, so its axial force changes by 48 kN and ends at the analysis's end force.</summary>
    <Fact>
    Public Sub GravityLoadOnASlopingBeamChangesItsAxialForce()
        Dim path = Frame2DUi.WritePortalFile()
        Dim lines = IO.File.ReadAllLines(path)
        Dim k = Array.FindIndex(lines, Function(t) t.Trim() = "Nodes") + 3
        lines(k) = lines(k).Replace("5.000", "11.000")
        IO.File.WriteAllLines(path, lines)
        Dim r = Analysed("2", "G", "Y", "10", path)
        r.txt_memb.Text = "2"
        Ui.Dismissing(Sub() r.cmd_member_plot.PerformClick())
        Dim n = mod2D.g2DNpts
        Assert.Equal(48.0, mod2D.gAxial_plot(2, 0) - mod2D.gAxial_plot(2, n), 3)
        Assert.Equal(-mod2D.gAxial(2, 2), mod2D.gAxial_plot(2, n), 3)
    End Sub

    ''' <summary>The results screen's View properties and Go to screen handlers act on the item
    ''' chosen: members lists the member properties, geometry opens the member screen.</summary>
    <Fact>
    Public Sub ResultsMenuHandlersFollowTheChosenItem()
        Dim r = Analysed()
        Ui.Dismissing(Sub() r.ViewProperties(r.mnuViewMembers, EventArgs.Empty))
        Assert.Equal(" Member properties", Frame2D_NET.My.MyProject.Forms.frmDisplay.Text)
        r.mnuScreen_Click(r._mnuScreen_1, EventArgs.Empty)
        Ui.Pump()
        Assert.True(Frame2D_NET.My.MyProject.Forms.frm2DGeometry.Visible)
        Assert.False(Frame2D_NET.My.MyProject.Forms.frm2DStructure.Visible)
    End Sub

    ''' <summary>Results screen, Go to screen > Loading: the loading screen opens and the program goes on
    ''' (the results screen closes, not the program).</summary>
    <Fact>
    Public Sub GoToScreenLoadingKeepsTheProgramRunning()
        Dim r = Analysed()
        r._mnuScreen_2.PerformClick()
        Ui.Pump()
        Assert.True(r.IsDisposed)
        Assert.True(Frame2D_NET.My.MyProject.Forms.frm2DLoading.Visible)
    End Sub

    <Fact>
    Public Sub Bs5950CheckPassesTheBeam()
        Dim r = Analysed()
        Ui.Dismissing(Sub() r.cmdCodeCheck.PerformClick())
        Dim c = Frame2D_NET.My.MyProject.Forms.frmCodeCheckIn
        c.lstCodeToUse.SelectedIndex = 2
        Ui.Pump()
        Ui.Dismissing(Sub() c.cmd_code_check.PerformClick())
        Dim full = IO.File.ReadAllText(mod_2D_mainW.gs_SaveDir & "codefull.txt")
        Assert.Contains("BS 5950:2000", full)
        ' Beam moments under 10 kN/m over 8 m stay well inside a UB 203x133x25 (Mcx about 75 kNm).
        For i = 1 To 3
            Assert.True(mod2D.gMaxCodeIR(i, 1) > 0 And mod2D.gMaxCodeIR(i, 1) < 1, "member " & i & " ratio " & mod2D.gMaxCodeIR(i, 1))
        Next
    End Sub

    ''' <summary>File > plot print on the results screen: the page goes to the PDF printer and the
    ''' program is still there afterwards.</summary>
    <Fact>
    Public Sub PlotPrintsToPdfAndTheProgramStaysUp()
        Dim r = Analysed()
        r.chkMoment.Checked = True
        Ui.Pump()
        Dim before = Frame2DUi.Pdfs()
        Ui.Dismissing(Function()
                          r.mnuPlotPrint.PerformClick()
                          Return Nothing
                      End Function, DialogResult.OK, AddressOf Frame2DUi.PressPrint)
        Assert.NotEmpty(Frame2DUi.NewPdfs(before))
        Assert.True(r.Visible)
        Assert.NotNull(r.pic_plots.Image)
        ' The page routine again, on a page whose Graphics is the test's: the printer ends the page
        ' with that Graphics after the routine, so it must still be usable (a disposed one throws).
        Using g = Graphics.FromImage(New Bitmap(850, 1100))
            Dim e As New Printing.PrintPageEventArgs(g, New Rectangle(40, 15, 800, 1075), New Rectangle(0, 0, 850, 1100), New Printing.PageSettings())
            Ui.Dismissing(Function() GetType(frm2DResults).GetMethod("PrintFrame", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(r, {Nothing, e}),
                          DialogResult.OK, AddressOf Frame2DUi.PressPrint)
            g.DrawLine(Pens.Black, 0, 0, 10, 10)
        End Using
    End Sub

    ''' <summary>Results screen, Output > Print to the PDF printer: the page lists each member's end
    ''' forces and each support's reactions, as the results file holds them.</summary>
    <Fact>
    Public Sub OutputPrintListsMemberForcesAndReactions()
        Dim r = Analysed()
        Dim before = Frame2DUi.Pdfs()
        Ui.Dismissing(Function()
                          r.mnuOutputPrint.PerformClick()
                          Return Nothing
                      End Function, DialogResult.OK, AddressOf Frame2DUi.PressPrint)
        Dim text = Frame2DUi.PdfText(Frame2DUi.NewPdfs(before))
        Assert.Matches("Member forces \(factored\)\s+Member\s+Node\s+FX\s+FY\s+MZ\s+1\s+1\s+40\.000\s+-12\.176\s+-20\.265", text)
        Assert.Matches("Reactions \(factored\)\s+Node\s+FX\s+FY\s+MZ\s+1\s+12\.1758\s+40\.0000\s+-20\.2645\s+4\s+-12\.1758\s+40\.0000\s+20\.2645", text)
    End Sub

    ''' <summary>The results file, saved from its window as .rtf, opens again from the window's
    ''' recent-files list after File > New.</summary>
    <Fact>
    Public Sub ResultsFileSavedAsRtfReopensFromTheRecentList()
        Dim r = Analysed()
        r.mnuViewResultsFile.PerformClick()
        Ui.Pump()
        Dim w = Frame2D_NET.My.MyProject.Forms.frmViewResults_rchtxt
        Assert.Contains("REACTIONS", w.txtResults.Text)
        Dim path = Ui.FileIn("res14.rtf")
        Ui.WithFile(w.dlgFileSave, path, Sub() w.mnuSaveAs.PerformClick())
        w.mnuFileNew.PerformClick()
        Assert.Equal("", w.txtResults.Text)
        Frame2DUi.OpenRecent(w.mnuRecentFiles, "res14.rtf")
        Assert.Contains("REACTIONS", w.txtResults.Text)
        Assert.Equal(path, w.Text)
    End Sub

    ''' <summary>A pitched frame (eaves 5 m, ridge 8 m over the middle of the 8 m span, so 5 m
    ''' rafters), four members of UB 203x133x25, under its self weight (density 78.5, factor 1)
    ''' and a 1 kN push at the ridge: the bases carry the whole weight of the 20 m of members,
    ''' and that weight is the structure weight reported.</summary>
    <Fact>
    Public Sub SelfWeightOfAPitchedFrameIsCarriedToTheBases()
        Dim f = Frame2D_NET.My.MyProject.Forms.frm2DStructure
        Frame2DUi.StartNew(f)
        f.txt_width.Text = "10"
        Ui.Pump()
        Dim pic As Control = f.pic_2D_frame
        Dim s = pic.ClientRectangle.Width / 10.0
        Dim o As New Point(CInt(pic.Width * 0.1), CInt(pic.Height * 0.9))
        Dim at = Sub(x As Double, y As Double) Frame2DUi.Click(pic, CInt(o.X + x * s), CInt(o.Y - y * s))
        f.tabStructure.SelectedIndex = 0
        Ui.Pump()
        at(0, 0) : at(0, 5) : at(4, 8) : at(8, 5) : at(8, 0)
        f.tabStructure.SelectedIndex = 1
        Ui.Pump()
        at(0, 0) : at(0, 5)
        at(0, 5) : at(4, 8)
        at(4, 8) : at(8, 5)
        at(8, 5) : at(8, 0)
        f.tabStructure.SelectedIndex = 2
        Ui.Pump()
        Frame2DUi.Click(f.img_support_3, 5, 5) : at(0, 0)
        Frame2DUi.Click(f.img_support_3, 5, 5) : at(8, 0)
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Dim g = Frame2D_NET.My.MyProject.Forms.frm2DGeometry
        Frame2DUi.GiveSection(g.grid_geometry, g.optUnitsmetres, g.lst_sections, "UB 203x133x25")
        Ui.Dismissing(Sub() g.cmd_to_loading.PerformClick())
        Dim l = Frame2D_NET.My.MyProject.Forms.frm2DLoading
        l.cmdClearMemberLoads.PerformClick()
        l.cmdClearNodeLoads.PerformClick()
        l.chkSelfWeight.Checked = True
        l.txtSelfWeightInput_0.Text = "78.5"
        l.txtSelfWeightInput_1.Text = "1"
        l.grid_node_loads.Rows(2).Cells(1).Value = "1"
        Ui.Dismissing(Sub() l.cmd_analyse.PerformClick(), DialogResult.Yes)
        Assert.Equal(5, mod2D.gcolNodes.Count)
        Dim weight = 78.5 * CDbl(mod2D.gcolMembers(1).Area) * 20
        Dim react = Frame2DUi.Reactions(Frame2DUi.AnalysisOutput(mod_2D_mainW.gs_SaveDir))
        Assert.Equal(weight, react(1)(1) + react(5)(1), 2)
        Assert.Equal(weight, CDbl(mod2D.gStructureWeight), 3)
    End Sub

    ''' <summary>Results screen, member description and font panel: a font size of 1 is refused, so
    ''' Done leaves the panel up with its message.</summary>
    <Fact>
    Public Sub FontSizeBelowTwoKeepsTheTextPanelOpen()
        Dim r = Analysed()
        r.mnuMemberDescrFont.PerformClick()
        r.txtPlotFontsize.Text = "1"
        r.cmdRotateFontDone.PerformClick()
        Ui.Pump()
        Assert.True(r.fraMemberDescr.Visible)
        Assert.Equal("Font size is  < 0 or >50", r.lblRotateTextError.Text)
    End Sub

    ''' <summary>The portal file with every member a welded 400 x 100 channel of 5 mm plate and 300 kN
    ''' down on each column top, analysed and BS 5950 checked: slender flanges and a slender web (d/t
    ''' = 390 / 5 = 78 > 40 eps), so the column's area is cut for both: A = 2950 mm2, less 2 * (100 -
    ''' 13 * 5) * 5 = 350 for the flanges and (390 - 40 * 5) * 5 = 950 for the web: 1650 mm2. Each
    ''' (4.8.3.2) axial ratio of member 1 is then P / (1650 mm2 * 275 MPa).</summary>
    <Fact>
    Public Sub SlenderChannelWebIsCutTo40EpsT()
        Dim path = Frame2DUi.WritePortalFile()
        Dim lines = IO.File.ReadAllLines(path).Select(Function(t) If(t.StartsWith("0        0.2032"), "3        0.4       0.1       0.005     0.005", t)).ToList()
        lines.InsertRange(lines.FindIndex(Function(t) t.Trim() = "* node") + 1, {"2             FY   -300", "3             FY   -300"})
        IO.File.WriteAllLines(path, lines)
        SaveSetting("EngineersToolkit", "Wave_lastfiles", "FileName1", path)
        Dim f = Frame2D_NET.My.MyProject.Forms.frm2DStructure
        Frame2DUi.StartNew(f)
        Frame2DUi.OpenRecent(f.mnuFileM, path)
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Ui.Dismissing(Sub() Frame2D_NET.My.MyProject.Forms.frm2DGeometry.cmd_to_loading.PerformClick())
        Ui.Dismissing(Sub() Frame2D_NET.My.MyProject.Forms.frm2DLoading.cmd_analyse.PerformClick(), DialogResult.Yes)
        Ui.Dismissing(Sub() Frame2D_NET.My.MyProject.Forms.frm2DResults.cmdCodeCheck.PerformClick())
        Dim c = Frame2D_NET.My.MyProject.Forms.frmCodeCheckIn
        c.lstCodeToUse.SelectedIndex = 2
        Ui.Pump()
        Ui.Dismissing(Sub() c.cmd_code_check.PerformClick())
        Dim report = IO.File.ReadAllText(mod_2D_mainW.gs_SaveDir & "codefull.txt")
        Dim at = report.Substring(0, report.IndexOf("Member : 2.")).Split({vbLf}, StringSplitOptions.None)
        Dim checked = 0
        For k = 0 To at.Length - 2
            If at(k).Trim().StartsWith("Section ") AndAlso at(k + 1).Contains("C (4.8.3.2)") Then
                Dim p = Text.RegularExpressions.Regex.Match(at(k), "-?\d+\.\d+").Value
                Dim ir = Text.RegularExpressions.Regex.Match(at(k + 1), "\) (-?\d+\.\d+)").Groups(1).Value
                Assert.Equal(CDbl(Val(p)) / (1650 * 0.275), CDbl(Val(ir)), 2)
                checked += 1
            End If
        Next
        Assert.True(checked > 0, report)
    End Sub

    ''' <summary>The portal file with every member a welded 400 x 100 box of 5 mm plate, pushed
    ''' sideways by 80 kN and loaded down by 200 kN on each column top, BS 5950 checked: the webs
    ''' (d/t = 390 / 5 = 78) are slender in shear, so Annex H.3 checks them. The first (H.3.4.1) ratio
    ''' of member 1's base, in the calculation details, is Mw / Mcw + Fcw / Pcw, with Mw = fbx * 195 /
    ''' 200 * 5 * 390^2 / 6, Mcw = 120 / 78 * 5 / 6 * 390^2 * 275 = 53625000, Pcw = 40 / 78 * 5 * 390 *
    ''' 275 = 275000 and Fcw = (P / A + Mx / Zxx) * 5 * 390: the major-axis moment over the major-axis
    ''' modulus Zxx = 442204 mm3 (A = 4900 mm2).</summary>
    <Fact>
    Public Sub HollowSectionWebCheckTakesTheMajorAxisModulus()
        Dim path = Frame2DUi.WritePortalFile()
        Dim lines = IO.File.ReadAllLines(path).Select(Function(t) If(t.StartsWith("0        0.2032"), "4        0.4       0.1       0.005     0.005", t)).ToList()
        lines.InsertRange(lines.FindIndex(Function(t) t.Trim() = "* node") + 1, {"2             FX   80", "2             FY   -200", "3             FY   -200"})
        IO.File.WriteAllLines(path, lines)
        SaveSetting("EngineersToolkit", "Wave_lastfiles", "FileName1", path)
        Dim f = Frame2D_NET.My.MyProject.Forms.frm2DStructure
        Frame2DUi.StartNew(f)
        Frame2DUi.OpenRecent(f.mnuFileM, path)
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Ui.Dismissing(Sub() Frame2D_NET.My.MyProject.Forms.frm2DGeometry.cmd_to_loading.PerformClick())
        Ui.Dismissing(Sub() Frame2D_NET.My.MyProject.Forms.frm2DLoading.cmd_analyse.PerformClick(), DialogResult.Yes)
        Ui.Dismissing(Sub() Frame2D_NET.My.MyProject.Forms.frm2DResults.cmdCodeCheck.PerformClick())
        Dim c = Frame2D_NET.My.MyProject.Forms.frmCodeCheckIn
        c.lstCodeToUse.SelectedIndex = 2
        Ui.Pump()
        Dim details As New IO.StringWriter
        Dim listener As New TextWriterTraceListener(details)
        Trace.Listeners.Add(listener)
        Try
            Ui.Dismissing(Sub() c.cmd_code_check.PerformClick())
        Finally
            Trace.Listeners.Remove(listener)
        End Try
        Dim report = IO.File.ReadAllText(mod_2D_mainW.gs_SaveDir & "codefull.txt")
        Dim base = Text.RegularExpressions.Regex.Match(report, "Section 0\s+P = (-?[\d.]+)\s+Mx = (-?[\d.]+)")
        Dim p = CDbl(Val(base.Groups(1).Value)), mx = CDbl(Val(base.Groups(2).Value))
        Dim fbx = mx * 1000000.0 / 442204
        Dim expected = fbx * 195 / 200 * 5 * 390 ^ 2 / 6 / 53625000 + (p * 1000 / 4900 + fbx) * 5 * 390 / 275000
        Dim ratio = Text.RegularExpressions.Regex.Match(details.ToString(), "first eq = (-?[\d.]+)").Groups(1).Value
        Assert.NotEqual("", ratio)
        Assert.Equal(expected, CDbl(Val(ratio)), 1)
    End Sub

    ''' <summary>A UDL of 10 kN/m down (global Y) on the left column, which is vertical: the load runs
    ''' along its axis, so its axial force changes by 10 kN/m * 5 m = 50 kN from base to top, and at
    ''' the top it is the force the analysis gives that end.</summary>
    <Fact>
    Public Sub GravityLoadOnAColumnChangesItsAxialForce()
        Dim r = Analysed("1", "G", "Y", "5")
        r.txt_memb.Text = "1"
        Ui.Dismissing(Sub() r.cmd_member_plot.PerformClick())
        Dim n = mod2D.g2DNpts
        Assert.Equal(50.0, Math.Abs(mod2D.gAxial_plot(1, 0) - mod2D.gAxial_plot(1, n)), 3)
        Assert.Equal(-mod2D.gAxial(1, 2), mod2D.gAxial_plot(1, n), 3)
    End Sub
End Class
