Imports Xunit
Imports Torreza

''' <summary>TorreZa's jobs on a portal frame with a wave on it.</summary>
Public Class TorreZaJobTests
    Implements IDisposable

    Private ReadOnly Forms As Object = Torreza.My.MyProject.Forms

    Private mFile As String

    Public Sub Dispose() Implements IDisposable.Dispose
        FormReset.DisposeDefaultForms(Forms)
        If mFile IsNot Nothing Then IO.File.Delete(mFile)
    End Sub

    Private Function Rows(g As DataGridView) As Integer
        Return g.Rows.Count - If(g.AllowUserToAddRows, 1, 0)
    End Function

    ''' <summary>Opens the structure file at path from the structure screen's recent-files list.</summary>
    Private Function OpenRecentFile(path As String) As frm2DStructure
        mFile = path
        SaveSetting("EngineersToolkit", "Wave_lastfiles", "FileName1", path)
        Dim f = Torreza.My.MyProject.Forms.frm2DStructure
        Frame2DUi.StartNew(f)
        Frame2DUi.OpenRecent(f.mnuFileM, path)
        Return f
    End Function

    ''' <summary>Opens the portal file from the structure screen's recent-files list.</summary>
    Private Function OpenPortal() As frm2DStructure
        Return OpenRecentFile(Frame2DUi.WritePortalFile())
    End Function

    ''' <summary>Opens the structure file at path, goes on through member properties and loading,
    ''' generates the loads, analyses and runs the code check at index code of the code list.</summary>
    Private Sub CodeCheckFile(path As String, code As Integer)
        Dim f = OpenRecentFile(path)
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Ui.Dismissing(Sub() Torreza.My.MyProject.Forms.frm2DGeometry.cmd_to_loading.PerformClick())
        Dim l = Torreza.My.MyProject.Forms.frm2DLoading
        Ui.Dismissing(Sub() l.cmdGenerateTorreZas.PerformClick())
        Ui.Dismissing(Sub() l.cmd_analyse.PerformClick(), DialogResult.Yes)
        Dim r = Torreza.My.MyProject.Forms.frm2DResults
        Ui.Dismissing(Sub() r.cmdCodeCheck.PerformClick())
        Dim c = Torreza.My.MyProject.Forms.frmCodeCheckIn
        c.lstCodeToUse.SelectedIndex = code
        Ui.Pump()
        Ui.Dismissing(Sub() c.cmd_code_check.PerformClick())
    End Sub

    ''' <summary>Structure, member properties, loading: wave loads generated.</summary>
    Private Function WaveLoaded() As frm2DLoading
        Dim f = OpenPortal()
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Dim g = Torreza.My.MyProject.Forms.frm2DGeometry
        Ui.Dismissing(Sub() g.cmd_to_loading.PerformClick())
        Dim l = Torreza.My.MyProject.Forms.frm2DLoading
        l.txtLoadFactor_D1.Text = "1.1"
        l.txtLoadFactor_W.Text = "1.35"
        Ui.Dismissing(Sub() l.cmdGenerateTorreZas.PerformClick())
        Return l
    End Function

    <Fact>
    Public Sub FrameIsDrawnByClickingNodesMembersAndSupports()
        Dim f = Torreza.My.MyProject.Forms.frm2DStructure
        Frame2DUi.StartNew(f)
        Frame2DUi.DrawPortal(f)
        Assert.Equal(4, Rows(f.grid_Nodes))
        Assert.Equal(3, Rows(f.grid_Members))
        Assert.Equal(2, Rows(f.grid_Supports))
        Assert.Equal(8.0, CDbl(mod2D.gcolMembers(2).Length), 3)
        Assert.Equal(123S, CShort(mod2D.gcolAllSupports(2).Restraint))
        ' New structure clears it again.
        f.cmd_new_structure.PerformClick()
        Assert.Equal(0, mod2D.gcolNodes.Count)
    End Sub

    ''' <summary>Results screen, Output > Print to the PDF printer: every node's displacements, the
    ''' rotation RZ too, print with six decimals.</summary>
    <Fact>
    Public Sub OutputPrintGivesEveryDisplacementSixDecimals()
        Dim l = WaveLoaded()
        Ui.Dismissing(Sub() l.cmd_analyse.PerformClick(), DialogResult.Yes)
        Dim r = Torreza.My.MyProject.Forms.frm2DResults
        Dim before = Frame2DUi.Pdfs()
        Ui.Dismissing(Function()
                          r.mnuOutputPrint.PerformClick()
                          Return Nothing
                      End Function, DialogResult.OK, AddressOf Frame2DUi.PressPrint)
        Dim text = Frame2DUi.PdfText(Frame2DUi.NewPdfs(before))
        Dim d = "\s+-?\d+\.\d{6}"
        Assert.Matches("Node\s+X\s+Y\s+RZ\s+1" & d & d & d & "\s+2" & d & d & d & "\s+3" & d & d & d & "\s+4" & d & d & d & "\s", text)
    End Sub

    ''' <summary>Delete Node on the wave-loaded portal: node 2 goes with members 1 and 2 that meet it,
    ''' off the member grid too, and with their wave loads.</summary>
    <Fact>
    Public Sub DeletingANodeTakesItsMembersAndTheirLoadsAway()
        Dim l = WaveLoaded()
        Ui.Dismissing(Sub() l.cmd_to_geometry.PerformClick())
        Ui.Dismissing(Sub() Torreza.My.MyProject.Forms.frm2DGeometry.cmd_to_structure.PerformClick())
        Dim f = Torreza.My.MyProject.Forms.frm2DStructure
        Assert.True(f.Visible)
        f.tabStructure.SelectedIndex = 0
        Ui.Pump()
        GetType(DataGridView).GetMethod("OnRowHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(f.grid_Nodes, {New DataGridViewCellMouseEventArgs(-1, 1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
        f.cmdDeleteNode.PerformClick()
        Ui.Pump()
        Assert.Equal(3, mod2D.gcolNodes.Count)
        Assert.Equal(1, mod2D.gcolMembers.Count)
        Assert.Equal(1, Rows(f.grid_Members))
        Assert.Equal("3", CStr(f.grid_Members.Rows(0).Cells(0).Value))
        Assert.NotEmpty(mod2D.gcolMemberLoads)
        Assert.All(mod2D.gcolMemberLoads.Cast(Of CMemberLoad)(), Sub(m) Assert.Equal(3, CInt(m.Member)))
    End Sub

    ''' <summary>A structure file that ends on its "Member loads" line, with no loads after it,
    ''' opens from the recent-files list.</summary>
    <Fact>
    Public Sub StructureFileEndingOnTheMemberLoadsLineOpens()
        Dim path = Frame2DUi.WritePortalFile()
        mFile = path
        IO.File.AppendAllText(path, "    Member loads" & vbCrLf)
        Dim f = OpenRecentFile(path)
        Assert.Equal(4, mod2D.gcolNodes.Count)
        Assert.Equal(3, Rows(f.grid_Members))
        Assert.Equal(0, mod2D.gcolMemberLoads.Count)
        Assert.Equal(path, f.lblStructureFile_1.Text)
    End Sub

    <Fact>
    Public Sub RecentStructureFileOpensWithItsWaveAndSectionData()
        Dim f = OpenPortal()
        Assert.Equal(4, mod2D.gcolNodes.Count)
        Assert.Equal(3, mod2D.gcolMembers.Count)
        Assert.Equal(2, mod2D.gcolSupports.Count + mod2D.gcolAllSupports.Count - mod2D.gcolSupports.Count)
        Assert.Equal(3.0, mod2D.gWaveData.WaveHeight)
        Assert.Equal(-5.0, mod2D.gWaveData.SeaBedYcoord)
        Assert.Equal(0.7, CDbl(mod2D.gcolMembers(1).Cd))
        Assert.EndsWith(".dat", f.lblStructureFile_1.Text)
    End Sub

    <Fact>
    Public Sub NodeListAndAboutAreShown()
        Dim f = OpenPortal()
        f.mnuViewNodes.PerformClick()
        Ui.Pump()
        Dim d = Torreza.My.MyProject.Forms.frmDisplay
        Assert.True(d.Visible)
        Assert.True(d.lstDisplay.Items.Count >= 4)
        Dim about = Ui.Dismissing(Sub() f.mnuHelpAbout.PerformClick())
        Assert.NotEmpty(about.Texts)
    End Sub

    <Fact>
    Public Sub LibrarySectionGivesMembersAreaAndI()
        Dim f = Torreza.My.MyProject.Forms.frm2DStructure
        Frame2DUi.StartNew(f)
        Frame2DUi.DrawPortal(f)
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Dim g = Torreza.My.MyProject.Forms.frm2DGeometry
        Assert.True(g.Visible)
        Frame2DUi.GiveSection(g.grid_geometry, g.optUnitsmetres, g.lst_sections, "UB 203x133x25")
        ' Library sections arrive in mm and are turned into metres; E follows (kN/m2).
        Assert.Equal(0.0032, CDbl(mod2D.gcolMembers(1).Area), 4)
        Assert.Equal(0.0000234, CDbl(mod2D.gcolMembers(3).Ibend), 6)
        Assert.Equal(205000000.0, mod2D.gE_Young)
        Ui.Dismissing(Sub() g.cmd_to_loading.PerformClick())
        Assert.True(Torreza.My.MyProject.Forms.frm2DLoading.Visible)
    End Sub

    <Fact>
    Public Sub WaveLoadsAreGeneratedOnTheWettedColumns()
        Dim l = WaveLoaded()
        Assert.Equal("", l.lbl_error.Text)
        Assert.True(l.cmd_analyse.Enabled)
        ' Members 1 and 3 (the columns) stand in the water; the beam at y = 5 is above the crest.
        Dim wet = mod2D.gcolTorreZas.Cast(Of CMemberLoad)().Select(Function(m) CInt(m.Member)).Distinct().ToList()
        Assert.Contains(1, wet)
        Assert.Contains(3, wet)
        Assert.DoesNotContain(2, wet)
        Assert.Equal(1.35, mod2D.gLRDF_LoadFactors.FactorW)
        Assert.True(mod2D.gWaveData.WaveLength > 50 And mod2D.gWaveData.WaveLength < 90)
    End Sub

    <Fact>
    Public Sub AnalysisBalancesTheWaveLoadAndShowsResults()
        Dim l = WaveLoaded()
        Ui.Dismissing(Sub() l.cmd_analyse.PerformClick(), DialogResult.Yes)
        Dim r = Torreza.My.MyProject.Forms.frm2DResults
        Assert.True(r.Visible, "results")
        Dim output = Frame2DUi.AnalysisOutput(mod_2D_mainW.gs_SaveDir)
        Dim saved = mod2D.gcolMemberLoads.Count
        Assert.DoesNotContain("NaN", output)
        Dim react = Frame2DUi.Reactions(output)
        ' The wave pushes in +x at the crest (x = 0): both bases push back in -x.
        Assert.True(react(1)(0) < 0 And react(4)(0) < 0, "FX " & react(1)(0) & " " & react(4)(0))
        ' The analysis saved the structure with its loads; reopened, it analyses to the same reactions.
        r.cmd_to_loading.PerformClick()
        Ui.Pump()
        Frame2DUi.OpenRecent(Torreza.My.MyProject.Forms.frm2DLoading.mnuFileM, "tk_safe.dat")
        Assert.Equal(saved, mod2D.gcolMemberLoads.Count)
        Dim f = Torreza.My.MyProject.Forms.frm2DStructure
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Ui.Dismissing(Sub() Torreza.My.MyProject.Forms.frm2DGeometry.cmd_to_loading.PerformClick())
        Ui.Dismissing(Sub() Torreza.My.MyProject.Forms.frm2DLoading.cmd_analyse.PerformClick(), DialogResult.Yes)
        Dim again = Frame2DUi.Reactions(Frame2DUi.AnalysisOutput(mod_2D_mainW.gs_SaveDir))
        Assert.Equal(react(1)(0), again(1)(0), 2)
        r = Torreza.My.MyProject.Forms.frm2DResults
        r.chkMoment.Checked = True
        Ui.Pump()
        r.txt_memb.Text = "1"
        Dim plot = Ui.Dismissing(Sub() r.cmd_member_plot.PerformClick())
        Assert.Equal("", r.memb_lbl_error.Text)
        Assert.Single(plot.Texts)
    End Sub

    <Fact>
    Public Sub PinnedBaseUnderAPinnedColumnEndIsReportedOverReleased()
        ' The portal file with node 1 a pinned support and member 1 pinned at that end: the
        ' base rotation has no stiffness.
        Dim path = Frame2DUi.WritePortalFile()
        mFile = path
        Dim lines = IO.File.ReadAllLines(path).ToList()
        Dim m1 = lines.FindIndex(Function(t) t.Contains("* No |start|end")) + 1
        lines(m1) = lines(m1).Substring(0, 19) & "0" & lines(m1).Substring(20)
        Dim s1 = lines.FindIndex(Function(t) t.StartsWith("1 ") And t.Contains("x   y  rz"))
        lines(s1) = lines(s1).Replace("123", "12 ")
        IO.File.WriteAllLines(path, lines)
        Dim f = OpenRecentFile(path)
        Assert.Equal(0S, CShort(mod2D.gcolMembers(1).startRelease))
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Ui.Dismissing(Sub() Torreza.My.MyProject.Forms.frm2DGeometry.cmd_to_loading.PerformClick())
        Dim l = Torreza.My.MyProject.Forms.frm2DLoading
        Ui.Dismissing(Sub() l.cmdGenerateTorreZas.PerformClick())
        Dim a = Ui.Dismissing(Sub() l.cmd_analyse.PerformClick(), DialogResult.Yes)
        Assert.Contains(a.Texts, Function(t) t.Contains("over released"))
    End Sub

    ''' <summary>The wave-loaded portal analysed and code checked to list entry code, after edit
    ''' (if any) has filled the member parameter grid; returns the full report.</summary>
    Private Function PortalCodeCheckReport(code As Integer, Optional edit As Action(Of DataGridView) = Nothing) As String
        Dim l = WaveLoaded()
        Ui.Dismissing(Sub() l.cmd_analyse.PerformClick(), DialogResult.Yes)
        Ui.Dismissing(Sub() Torreza.My.MyProject.Forms.frm2DResults.cmdCodeCheck.PerformClick())
        Dim c = Torreza.My.MyProject.Forms.frmCodeCheckIn
        c.lstCodeToUse.SelectedIndex = code
        Ui.Pump()
        If edit IsNot Nothing Then edit(c.grdParameters)
        Ui.Dismissing(Sub() c.cmd_code_check.PerformClick())
        Return IO.File.ReadAllText(mod_2D_mainW.gs_SaveDir & "codefull.txt")
    End Function

    ''' <summary>BS EN 1993: the column's Lcr.y and Lcr.z typed in the parameter grid reach the
    ''' check as typed (Lcr.y the in-plane length Lx), and the grid's Cmz column holds Cmz (none
    ''' in the file, so the 0.9 default), not the file's Cmx of 0.85.</summary>
    <Fact>
    Public Sub EurocodeGridKeepsItsLengthsAndCmz()
        Dim full = PortalCodeCheckReport(3, Sub(g)
                                                g.Rows(0).Cells(4).Value = "5"
                                                g.Rows(0).Cells(5).Value = "2.5"
                                            End Sub)
        Assert.Equal(5.0, CDbl(mod2D.gcolMembers(1).Lx))
        Assert.Contains("Lcr.y = 5.00   Lcr.z = 2.50", full)
        Assert.Contains("Cmz = 0.9  C1", full)
    End Sub

    ''' <summary>BS EN 1993 on the portal, its members braced out of plane at 0.5 m (Lcr.z) with
    ''' Cmy 1, so that (6.61) governs: the member checks (6.61) and (6.62) the report prints are
    ''' the ones kept, so each compressed member's largest printed one is its stored member
    ''' ratio.</summary>
    <Fact>
    Public Sub EurocodeReportPrintsTheMemberChecksItKeeps()
        Dim blocks = PortalCodeCheckReport(3, Sub(g)
                                                  For j = 0 To 2
                                                      g.Rows(j).Cells(5).Value = "0.5"
                                                      g.Rows(j).Cells(7).Value = "1"
                                                  Next
                                              End Sub).Split({"Member : "}, StringSplitOptions.None)
        Dim compressed = 0
        For i = 1 To 3
            Dim sums = Text.RegularExpressions.Regex.Matches(blocks(i), "\((6\.61|6\.62)\) .* = (\S+)").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) CDbl(m.Groups(2).Value)).ToList()
            If sums.Count = 0 Then Continue For
            compressed += 1
            Assert.Equal(Format(mod2D.gMaxCodeIR(i, 2), "0.00"), Format(sums.Max(), "0.00"))
        Next
        Assert.True(compressed > 0)
    End Sub

    ''' <summary>BS 5950: the 4 m cantilever pulled along its length by 50 kN at its tip as well
    ''' as the 5 kN down: every point is in tension, and the shear ratio kept for the member
    ''' (shown by the results plot's shear option) is the root's, Fv / Pv = (5 + 0.246 * 4) kN /
    ''' (0.6 * 275 MPa * 5.7 mm * 203.2 mm = 191.1 kN) = 0.031.</summary>
    <Fact>
    Public Sub Bs5950KeepsTheShearRatioOfAMemberInTension()
        Dim path = Frame2DUi.WriteCantileverFile("4")
        mFile = path
        Dim lines = IO.File.ReadAllLines(path).ToList()
        lines.Insert(lines.FindIndex(Function(t) t.Contains("FY")) + 1, "2".PadRight(14) & "FX".PadRight(5) & "50")
        IO.File.WriteAllLines(path, lines)
        CodeCheckFile(path, 2)
        Dim full = IO.File.ReadAllText(mod_2D_mainW.gs_SaveDir & "codefull.txt")
        Assert.Contains("T (4.8.2)", full)
        Assert.DoesNotContain("C (4.8.3.2)", full)
        Assert.Equal(0.031, CDbl(mod2D.gMaxCodeIR(1, 3)), 3)
    End Sub

    ''' <summary>The text of the PDFs printed since before, waiting up to 20 s for one that holds
    ''' expected (other jobs may print to the same PDF printer meanwhile).</summary>
    Private Function PrintedTextWith(before As String(), expected As String) As String
        Dim text = ""
        For i = 1 To 40
            text = Frame2DUi.PdfText(Frame2DUi.Pdfs().Except(before).ToList())
            If text.Contains(expected) Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Return text
    End Function

    ''' <summary>The full report printed from the code check screen and the summary printed from
    ''' the results plot both begin with the report's first line, the structure file.</summary>
    <Fact>
    Public Sub PrintedCodeCheckReportsKeepTheirFirstLine()
        PortalCodeCheckReport(2)
        Dim first = "File : " & mod_2D_mainW.gs_StructureFile
        Dim c = Torreza.My.MyProject.Forms.frmCodeCheckIn
        Dim before = Frame2DUi.Pdfs()
        Ui.Dismissing(Function()
                          c.mnuFullPrint.PerformClick()
                          Return Nothing
                      End Function, DialogResult.OK, AddressOf Frame2DUi.PressPrint)
        Assert.Contains(first, PrintedTextWith(before, first))
        c.cmd_View_plot.PerformClick()
        Ui.Pump()
        Dim r = Torreza.My.MyProject.Forms.frmCodeCheckResults
        before = Frame2DUi.Pdfs()
        Ui.Dismissing(Function()
                          r.mnuSummaryPrint.PerformClick()
                          Return Nothing
                      End Function, DialogResult.OK, AddressOf Frame2DUi.PressPrint)
        Assert.Contains(first, PrintedTextWith(before, first))
    End Sub

    <Theory>
    <InlineData(1, "API RP 2A-LRFD")>
    <InlineData(3, "BS EN 1993:2005")>
    Public Sub CodeCheckWritesRatiosForEveryMember(code As Integer, title As String)
        Dim l = WaveLoaded()
        Ui.Dismissing(Sub() l.cmd_analyse.PerformClick(), DialogResult.Yes)
        Dim r = Torreza.My.MyProject.Forms.frm2DResults
        Ui.Dismissing(Sub() r.cmdCodeCheck.PerformClick())
        Dim c = Torreza.My.MyProject.Forms.frmCodeCheckIn
        Assert.True(c.Visible)
        c.lstCodeToUse.SelectedIndex = code
        Ui.Pump()
        Dim a = Ui.Dismissing(Sub() c.cmd_code_check.PerformClick())
        Dim full = IO.File.ReadAllText(mod_2D_mainW.gs_SaveDir & "codefull.txt")
        Assert.Contains(title, full)
        Assert.DoesNotContain("NaN", full)
        ' Every member gets a governing ratio; a UB 203 portal under this wave is far from failing.
        For i = 1 To 3
            Assert.True(mod2D.gMaxCodeIR(i, 1) > 0 And mod2D.gMaxCodeIR(i, 1) < 1, "member " & i & " ratio " & mod2D.gMaxCodeIR(i, 1))
        Next
    End Sub

    ''' <summary>The 4 m cantilever of WriteCantileverFile (standing up from its base where
    ''' upright) with its section line, its column lengths Lx = Ly = l (m) and its tip loads
    ''' (direction and kN, e.g. "FY -5") replaced, analysed and checked to the code at index code of
    ''' the code list.</summary>
    Private Sub CheckCantilever(section As String, l As String, loads As String(), code As Integer, Optional upright As Boolean = False)
        Dim path = Frame2DUi.WriteCantileverFile("0")
        mFile = path
        Dim lines = IO.File.ReadAllLines(path).ToList()
        Dim s = lines.FindIndex(Function(x) x.StartsWith("0        0.2032"))
        lines(s) = section
        lines(s + 1) = "0".PadRight(14) & l.PadRight(15) & l.PadRight(15) & "0".PadRight(15) & "0"
        s = lines.FindIndex(Function(x) x.Contains("FY"))
        lines.RemoveAt(s)
        lines.InsertRange(s, loads.Select(Function(x) "2".PadRight(14) & x.Split(" "c)(0).PadRight(5) & x.Split(" "c)(1)))
        If upright Then
            s = lines.FindIndex(Function(x) x.StartsWith("2 ") And x.Contains("4.000"))
            lines(s) = lines(s).Replace("4.000", "0.000").Replace("5.000", "9.000")
        End If
        IO.File.WriteAllLines(path, lines)
        CodeCheckFile(path, code)
    End Sub

    <Fact>
    Public Sub ThinTubeAmplifiesItsMomentByTheEulerStress()
        ' A 600 x 4 mm tube cantilever (D/t = 150 > 60, so lambda takes Fxc = 0.835 Fy) with KL = 40
        ' m, 170 kN along it and 5 kN across its tip: at the root fa = 22.70 MPa and fb = 21.97 kNm /
        ' 1.1086E6 mm3 = 19.82 MPa. Fe = pi^2 E/(KL/r)^2 = 54.77 MPa (r = 210.7 mm), which is also
        ' Fcn, so (D.3.2-1) = 22.70/(0.85*54.77) + 0.85*19.82/(1 - 0.488)/(0.95*Fbn 276.1) = 0.488 +
        ' 0.125 = 0.613. Fe taken as Fy/lambda^2 = 65.58 MPa gave 0.596.
        CheckCantilever("2        0.6       0.004", "40", {"FY -5", "FX -170"}, 1)
        Assert.Equal(0.613, CDbl(mod2D.gMaxCodeIR(1, 1)), 3)
    End Sub

    <Fact>
    Public Sub SlenderBoxColumnLosesOnlyTheIneffectivePartOfEachWall()
        ' A 400 x 400 x 5 mm box standing 4 m high with 1100 kN on top (EN 1993, rolled): each
        ' wall's flat, 400 - 3*5 = 385 mm, has b/t = 77 and lambda_p = 77/(28.4*0.924*2) = 1.466,
        ' so rho = (1.466 - 0.22)/1.466^2 = 0.580 and 161.9 mm of it is lost. Aeff = 7900 -
        ' 4*161.9*5 = 4663 mm2 and, with the self weight, N/(Aeff fy) = 1101.0 kN/(4663*275) = 0.859.
        ' Cutting the wall's full length (400 or 390 mm) less its effective width gave 0.897.
        CheckCantilever("4        0.4       0.4       0.005     0.005", "1", {"FY -1100"}, 3, True)
        Assert.Equal(0.859, CDbl(mod2D.gMaxCodeIR(1, 1)), 3)
    End Sub

    <Fact>
    Public Sub FullyRestrainedBeamWithNoAxialForceGetsItsMomentRatio()
        ' A cantilever with Lcr.LTB = 0 and only a tip load: no axial force, so the summary takes
        ' the (6.54) ratio at the root, My.Ed / Mc.y.Rd = (5 kN * 4 m + self weight 0.246 kN/m *
        ' 4 m^2 / 2 = 21.97 kNm) / (Wpl.y 253.2 cm3 * 275 MPa = 69.62 kNm) = 0.316.
        CodeCheckFile(Frame2DUi.WriteCantileverFile("0"), 3)
        Assert.Contains("(6.54)", IO.File.ReadAllText(mod_2D_mainW.gs_SaveDir & "codefull.txt"))
        Assert.Equal(0.316, CDbl(mod2D.gMaxCodeIR(1, 1)), 3)
    End Sub

    ''' <summary>Opens the portal file with every member a 200 x 100 box of 8 mm wall, its flange
    ''' thickness given as tf (blank: the wall thickness), and runs the analysis and the AISC 360/API
    ''' (LRFD) code check.</summary>
    Private Function BoxPortalRatios(tf As String) As Double()
        If mFile IsNot Nothing Then IO.File.Delete(mFile)
        Dim path = Frame2DUi.WritePortalFile()
        mFile = path
        Dim lines = IO.File.ReadAllLines(path).Select(Function(t) If(t.StartsWith("0        0.2032"), ("4        0.2       0.1       " & tf).PadRight(39) & "0.008", t)).ToArray()
        IO.File.WriteAllLines(path, lines)
        CodeCheckFile(path, 1)
        Return {mod2D.gMaxCodeIR(1, 1), mod2D.gMaxCodeIR(2, 1), mod2D.gMaxCodeIR(3, 1)}
    End Function

    <Fact>
    Public Sub BoxGivenOnlyItsWallThicknessChecksAsTheSameBoxWithFlangesGiven()
        ' The box's flanges take the wall thickness, so the ratios match.
        Dim given = BoxPortalRatios("0.008")
        FormReset.DisposeDefaultForms(Forms)
        Dim wallOnly = BoxPortalRatios("")
        For i = 0 To 2
            Assert.Equal(given(i), wallOnly(i), 4)
        Next
    End Sub

    <Fact>
    Public Sub PipeFromTheUsersSectionFileGivesTheTubeArea()
        ' The user's own table holds an AISC pipe, 168.3 mm across with a 7.11 mm wall.
        Dim table = Ui.FileIn("pipes.dat")
        IO.File.WriteAllText(table, "Pipe6STD".PadRight(16) & "168.3 7.11" & vbCrLf)
        Dim f = Torreza.My.MyProject.Forms.frm2DStructure
        Frame2DUi.StartNew(f)
        Frame2DUi.DrawPortal(f)
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Dim g = Torreza.My.MyProject.Forms.frm2DGeometry
        Ui.WithFile(g.dlgOpen, table, Sub() g.Combo_sect.SelectedIndex = g.Combo_sect.Items.IndexOf("Your data file"))
        Frame2DUi.GiveSection(g.grid_geometry, g.optUnitsmetres, g.lst_sections, "Pipe6STD")
        ' A tube's area, pi * t * (D - t) = pi * 7.11 * 161.19 = 3600 mm2.
        Assert.Equal(0.0036, CDbl(mod2D.gcolMembers(1).Area), 5)
    End Sub

    ''' <summary>The portal with every member a welded 200 x 100 channel of 5 mm plate: its flange
    ''' outstands (100 / 5 = 20 > 13 eps) are slender, so BS 5950 works out the effective section
    ''' with the compression flange cut to 13 eps T = 65 mm, not to 13 mm (a bare 13 eps).</summary>
    <Fact>
    Public Sub SlenderChannelKeepsAnEffectiveFlangeOf13EpsT()
        Dim path = Frame2DUi.WritePortalFile()
        mFile = path
        Dim lines = IO.File.ReadAllLines(path).Select(Function(t) If(t.StartsWith("0        0.2032"), "3        0.2       0.1       0.005     0.005", t)).ToArray()
        IO.File.WriteAllLines(path, lines)
        CodeCheckFile(path, 2)
        ' The column's section ratio; cutting the flange to 13 mm made it 0.132.
        Assert.Equal(0.076, CDbl(mod2D.gMaxCodeIR(1, 1)), 3)
    End Sub

    ''' <summary>Opens the portal file with every member given the section line (shape code and
    ''' dimensions in metres) and the node load lines added, analyses it and runs the BS 5950 code
    ''' check; returns, for each point of member 1 in compression, its axial force, its major-axis
    ''' moment and its (4.8.3.2) and (4.8.3.3.1) ratio lines' numbers.</summary>
    Private Function ColumnBS5950(section As String, ParamArray nodeLoads() As String) As List(Of Double())
        Dim path = Frame2DUi.WritePortalFile()
        mFile = path
        Dim lines = IO.File.ReadAllLines(path).Select(Function(t) If(t.StartsWith("0        0.2032"), section, t)).ToList()
        lines.InsertRange(lines.FindIndex(Function(t) t.Trim() = "* node") + 1, nodeLoads)
        IO.File.WriteAllLines(path, lines)
        CodeCheckFile(path, 2)
        Dim report = IO.File.ReadAllText(mod_2D_mainW.gs_SaveDir & "codefull.txt")
        report = report.Substring(0, report.IndexOf("Member : 2."))
        Dim nums = Function(t As String) Text.RegularExpressions.Regex.Matches(Text.RegularExpressions.Regex.Replace(t, "\(.*?\)", ""), "-?\d+\.\d+").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) Double.Parse(m.Value, Globalization.CultureInfo.InvariantCulture)).ToArray()
        Dim points As New List(Of Double())
        Dim at = report.Split({vbLf}, StringSplitOptions.None)
        For k = 0 To at.Length - 3
            If at(k).Trim().StartsWith("Section ") AndAlso at(k + 1).Contains("C (4.8.3.2)") Then
                Dim forces = nums(at(k))
                points.Add({forces(0), forces(1)}.Concat(nums(at(k + 1))).Concat(nums(at(k + 2))).ToArray())
            End If
        Next
        Return points
    End Function

    ''' <summary>A welded 400 x 100 channel of 5 mm plate, as every member of the portal, with 300 kN
    ''' down on each column top: slender flanges and a slender web (d/t = 390 / 5 = 78 > 40 eps), so
    ''' the column's area is cut for both: A = 2 * 100 * 5 + 390 * 5 = 2950 mm2, less 2 * (100 - 13
    ''' * 5) * 5 = 350 for the flanges and (390 - 40 * 5) * 5 = 950 for the web: 1650 mm2. The
    ''' (4.8.3.2) axial ratio is then P / (1650 mm2 * 275 MPa).</summary>
    <Fact>
    Public Sub SlenderChannelWebIsCutTo40EpsT()
        Dim points = ColumnBS5950("3        0.4       0.1       0.005     0.005", "2             FY   -300", "3             FY   -300")
        Assert.NotEmpty(points)
        For Each p In points
            Assert.Equal(p(0) / (1650 * 0.275), p(2), 2)
        Next
    End Sub

    ''' <summary>A 400 mm tube of 4 mm wall (D/t = 100, between 80 and 140 eps^2) as every member,
    ''' pushed sideways by 80 kN and loaded down by 200 kN on each column top: class 3 in bending,
    ''' so its elastic modulus stays the gross Z = pi (400^4 - 392^4) / (32 * 400) = 487770 mm3,
    ''' and the (4.8.3.3.1) moment term is mx Mx / (275 MPa * Z) with mx = 1.</summary>
    <Fact>
    Public Sub TubeBetween80And140EpsSquaredKeepsItsGrossModulus()
        Dim points = ColumnBS5950("2        0.4       0.004", "2             FX   80", "2             FY   -200", "3             FY   -200")
        Dim p = points.OrderByDescending(Function(q) Math.Abs(q(1))).First()
        Assert.True(Math.Abs(p(1)) > 50, "Mx " & p(1))
        Assert.Equal(Math.Abs(p(1)) / (275 * 487770 / 1000000.0), p(7), 2)
    End Sub

    ''' <summary>A rolled 400 x 150 I of 10 mm flanges and a 6 mm web, as every member of the portal,
    ''' with 300 kN down on each column top. The web (d/t = 380 / 6 = 63.3) is class 3: its limit
    ''' 120 eps / (1 + 2 r2), with r2 = P / (A py) about 0.2, is about 85 (with r1 = P / (d t py),
    ''' about 0.47, in its place it would be 62 and the web slender). So the column keeps its full
    ''' area A = 2 * 150 * 10 + 380 * 6 = 5280 mm2 and the (4.8.3.2) axial ratio is P / (5280 mm2
    ''' * 275 MPa).</summary>
    <Fact>
    Public Sub IWebUnderAxialLoadTakesItsClass3LimitFromR2()
        Dim points = ColumnBS5950("0        0.4       0.15      0.01      0.006", "2             FY   -300", "3             FY   -300")
        Assert.NotEmpty(points)
        For Each p In points
            Assert.Equal(p(0) / (5280 * 0.275), p(2), 2)
        Next
    End Sub

    ''' <summary>The portal, no self weight, its right column raised to 11 m so the beam climbs 6 m
    ''' over 8 m (10 m long, cos 0.8, sin 0.6), with 10 kN/m down the left column (local X), on the beam
    ''' and on the right column (global Y): the left column's axial force changes by 50 kN, the beam's
    ''' by 10 * 0.8 * 0.6 * 10 = 48 kN, the right column's by 110 kN, and each ends at the analysis's
    ''' end force.</summary>
    <Fact>
    Public Sub LoadsAlongTheColumnsAndASlopingBeamChangeTheirAxialForce()
        Dim path = Frame2DUi.WritePortalFile()
        mFile = path
        Dim lines = IO.File.ReadAllLines(path).ToList()
        Dim k = lines.FindIndex(Function(t) t.Trim() = "Nodes") + 3
        lines(k) = lines(k).Replace("5.000", "11.000")
        lines.Insert(1, "SW  FALSE     7850      1         1")
        lines.Add("    Member loads")
        lines.Add("1          U     LX     -10       0         -10       5")
        lines.Add("2          U     GY     -10       0         -10       10")
        lines.Add("3          U     GY     -10       0         -10       11")
        IO.File.WriteAllLines(path, lines)
        Dim f = OpenRecentFile(path)
        Ui.Dismissing(Sub() f.cmd_to_geometry.PerformClick())
        Ui.Dismissing(Sub() Torreza.My.MyProject.Forms.frm2DGeometry.cmd_to_loading.PerformClick())
        Ui.Dismissing(Sub() Torreza.My.MyProject.Forms.frm2DLoading.cmd_analyse.PerformClick())
        Dim r = Torreza.My.MyProject.Forms.frm2DResults
        r.txt_memb.Text = "2"
        Ui.Dismissing(Sub() r.cmd_member_plot.PerformClick())
        Dim n = mod2D.g2DNpts
        Assert.Equal(50.0, Math.Abs(mod2D.gAxial_plot(1, 0) - mod2D.gAxial_plot(1, n)), 3)
        Assert.Equal(-mod2D.gAxial(1, 2), mod2D.gAxial_plot(1, n), 3)
        Assert.Equal(48.0, Math.Abs(mod2D.gAxial_plot(2, 0) - mod2D.gAxial_plot(2, n)), 3)
        Assert.Equal(-mod2D.gAxial(2, 2), mod2D.gAxial_plot(2, n), 3)
        Assert.Equal(110.0, Math.Abs(mod2D.gAxial_plot(3, 0) - mod2D.gAxial_plot(3, n)), 3)
        Assert.Equal(-mod2D.gAxial(3, 2), mod2D.gAxial_plot(3, n), 3)
    End Sub

    ''' <summary>The results screen's go-to-screen and view-properties handlers act on the item
    ''' chosen: Members lists the member properties, Loading shows the loading screen.</summary>
    <Fact>
    Public Sub ResultsScreenHandlersFollowTheChosenItem()
        Dim l = WaveLoaded()
        Ui.Dismissing(Sub() l.cmd_analyse.PerformClick(), DialogResult.Yes)
        Dim r = Torreza.My.MyProject.Forms.frm2DResults
        Dim shown = Ui.Dismissing(Sub() r.ViewProperties(r.mnuViewMembers, EventArgs.Empty))
        Assert.Contains(shown.Texts, Function(t) t.Contains("Member properties"))
        r.mnuScreen_Click(r._mnuScreen_2, EventArgs.Empty)
        Ui.Pump()
        Assert.True(Torreza.My.MyProject.Forms.frm2DLoading.Visible)
        Assert.False(Torreza.My.MyProject.Forms.frm2DStructure.Visible)
    End Sub

    ''' <summary>Code check screen, File > Save structure file, the offered name accepted: the
    ''' structure file is written.</summary>
    <Fact>
    Public Sub CodeCheckScreenSavesTheStructureFile()
        Dim l = WaveLoaded()
        Ui.Dismissing(Sub() l.cmd_analyse.PerformClick(), DialogResult.Yes)
        Ui.Dismissing(Sub() Torreza.My.MyProject.Forms.frm2DResults.cmdCodeCheck.PerformClick())
        Dim c = Torreza.My.MyProject.Forms.frmCodeCheckIn
        Dim saved = mod_2D_mainW.gs_StructureFile
        IO.File.Delete(saved)
        Ui.WithFile(c.dlgSave, saved, Sub() c.mnuSave.PerformClick())
        Assert.Contains("Nodes", IO.File.ReadAllText(saved))
    End Sub

    ''' <summary>The text editor, a document typed in, then a recent file picked: the editor asks
    ''' whether to save the changes before the file replaces them.</summary>
    <Fact>
    Public Sub EditorAsksToSaveTypedChangesBeforeOpeningARecentFile()
        Dim recent = Ui.FileIn("recent.txt")
        IO.File.WriteAllText(recent, "the recent file")
        For i = 1 To 5
            SaveSetting("Editor_MRU", "frmViewResults_rchtxt", "FileName" & i, If(i = 1, recent, ""))
        Next
        Dim ed As New Torreza.frmViewResults_rchtxt
        ed.Show()
        Ui.Pump()
        ed.txtResults.Text = "typed"
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(ed.txtResults, {New KeyEventArgs(Keys.D)})
        Dim item = ed.mnuRecentFiles.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text.EndsWith(recent))
        Dim asked = Ui.Dismissing(Sub() item.PerformClick(), DialogResult.No)
        ed.Dispose()
        Assert.Contains(asked.Texts, Function(t) t.Contains("save changes"))
    End Sub

    ''' <summary>Results screen, member description font box: a font height typed and Cancel
    ''' pressed closes the box and keeps the height it had (15); typed again and Done pressed, the box
    ''' closes and takes it.</summary>
    <Fact>
    Public Sub FontBoxCancelClosesItAndKeepsTheHeight()
        Dim l = WaveLoaded()
        Ui.Dismissing(Sub() l.cmd_analyse.PerformClick(), DialogResult.Yes)
        Dim r = Torreza.My.MyProject.Forms.frm2DResults
        Dim height = Function() CInt(GetType(frm2DResults).GetField("mFontHeight", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(r))
        r.mnuMemberDescrFont.PerformClick()
        Ui.Pump()
        r.txtFontInput_1.Text = "30"
        r.cmdMemberDescr_1.PerformClick()
        Ui.Pump()
        Assert.False(r.fraMemberDescr.Visible)
        Assert.Equal(15, height())
        r.mnuMemberDescrFont.PerformClick()
        Ui.Pump()
        r.cmdMemberDescr_0.PerformClick()
        Ui.Pump()
        Assert.False(r.fraMemberDescr.Visible)
        Assert.Equal(30, height())
    End Sub

    ''' <summary>The portal with every member a 400 x 100 box of 5 mm plate, pushed sideways by 80 kN
    ''' and loaded down by 200 kN on each column top, with its wave, BS 5950 checked: the webs (d/t =
    ''' 390 / 5 = 78) are slender in shear, so Annex H.3 checks them. The first (H.3.4.1) ratio of
    ''' member 1's base, in the calculation details, is Mw / Mcw + Fcw / Pcw, with Mw = fbx * 195 / 200
    ''' * 5 * 390^2 / 6, Mcw = 120 / 78 * 5 / 6 * 390^2 * 275 = 53625000, Pcw = 40 / 78 * 5 * 390 * 275
    ''' = 275000 and Fcw = (P / A + Mx / Zxx) * 5 * 390: the major-axis moment over the major-axis
    ''' modulus Zxx = 442204 mm3 (A = 4900 mm2).</summary>
    <Fact>
    Public Sub HollowSectionWebCheckTakesTheMajorAxisModulus()
        Dim path = Frame2DUi.WritePortalFile()
        mFile = path
        Dim lines = IO.File.ReadAllLines(path).Select(Function(t) If(t.StartsWith("0        0.2032"), "4        0.4       0.1       0.005     0.005", t)).ToList()
        lines.InsertRange(lines.FindIndex(Function(t) t.Trim() = "* node") + 1, {"2             FX   80", "2             FY   -200", "3             FY   -200"})
        IO.File.WriteAllLines(path, lines)
        Dim details As New IO.StringWriter
        Dim listener As New TextWriterTraceListener(details)
        Trace.Listeners.Add(listener)
        Try
            CodeCheckFile(path, 2)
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

    ''' <summary>The text editor, a text of several pages previewed, then printed from the
    ''' preview: every page is printed, not only what the preview left over.</summary>
    <Fact>
    Public Sub EditorPrintsAllPagesFromThePrintPreview()
        Dim ed As New Torreza.frmViewResults_rchtxt
        ed.Show()
        Ui.Pump()
        ed.txtResults.Text = "first" & String.Concat(Enumerable.Range(1, 200).Select(Function(i) vbCrLf & "line " & i))
        Dim pages = ToolTests.PagesPrintedFromPreview(ed.mnuPrintPreview)
        ed.Dispose()
        ' 201 lines of 8.25 pt type do not fit on one sheet.
        Assert.InRange(pages, 2, 20)
    End Sub

    ''' <summary>The text editor, a bold word and a plain one selected, then the mouse moved over
    ''' the font name and size boxes: the word stays bold and closing asks nothing.</summary>
    <Fact>
    Public Sub EditorLeavesTheSelectionAloneWhenTheMouseCrossesTheFontBoxes()
        Dim ed As New Torreza.frmViewResults_rchtxt
        ed.Show()
        Ui.Pump()
        ed.txtResults.Text = "bold plain"
        ed.txtResults.Select(0, 4)
        ed.btnBold.PerformClick()
        Ui.WithFile(ed.dlgFileSave, Ui.FileIn("hover.rtf"), Sub() ed.mnuSaveAs.PerformClick())
        ed.txtResults.SelectAll()
        Dim enter = GetType(ToolStripItem).GetMethod("OnMouseEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        enter.Invoke(ed.cboFont, {EventArgs.Empty})
        enter.Invoke(ed.cboFontSize, {EventArgs.Empty})
        ed.txtResults.Select(0, 4)
        Dim bold = ed.txtResults.SelectionFont.Bold
        Dim asked = Ui.Dismissing(Sub() ed.Close(), DialogResult.No)
        Assert.True(bold)
        Assert.Empty(asked.Texts)
    End Sub

    ''' <summary>The text editor, a bold word saved as "....RTF", then saved again: both times the
    ''' file is rich text.</summary>
    <Fact>
    Public Sub EditorSavesAnUpperCaseRtfNameAsRichText()
        Dim ed As New Torreza.frmViewResults_rchtxt
        ed.Show()
        Ui.Pump()
        ed.txtResults.Text = "bold plain"
        ed.txtResults.Select(0, 4)
        ed.btnBold.PerformClick()
        Dim fname = Ui.FileIn("upper.RTF")
        Ui.WithFile(ed.dlgFileSave, fname, Sub() ed.mnuSaveAs.PerformClick())
        Dim first = IO.File.ReadAllText(fname)
        ed.txtResults.Select(5, 5)
        ed.btnBold.PerformClick()
        IO.File.Delete(fname)
        Ui.Dismissing(Sub() ed.mnuSave.PerformClick())
        Dim second = IO.File.ReadAllText(fname)
        ed.Dispose()
        Assert.StartsWith("{\rtf", first)
        Assert.StartsWith("{\rtf", second)
    End Sub

    ''' <summary>The text editor, only an underline, a subscript or a font from the font dialog,
    ''' then closed: it asks whether to save the change.</summary>
    <Fact>
    Public Sub EditorAsksToSaveAnUnderlineSubscriptOrFontDialogChange()
        For Each change In {"underline", "subscript", "font"}
            Dim ed As New Torreza.frmViewResults_rchtxt
            ed.Show()
            Ui.Pump()
            ed.txtResults.Text = "x2"
            ed.txtResults.Select(1, 1)
            Select Case change
                Case "underline" : ed.btnUnderline.PerformClick()
                Case "subscript" : ed.btnSubscript.PerformClick()
                Case Else : Ui.Dismissing(Sub() ed.mnuFontM.PerformClick())
            End Select
            Dim asked = Ui.Dismissing(Sub() ed.Close(), DialogResult.No)
            Assert.True(asked.Texts.Any(Function(t) t.Contains("save changes")), change & " asked nothing")
        Next
    End Sub

    ''' <summary>The text editor, a new document typed in and closed, Yes answered and the Save As
    ''' dialog cancelled: the editor stays open with the text.</summary>
    <Fact>
    Public Sub EditorStaysOpenWhenTheSaveAsOnClosingIsCancelled()
        Dim ed As New Torreza.frmViewResults_rchtxt
        ed.Show()
        Ui.Pump()
        ed.txtResults.Text = "typed"
        ed.btnBold.PerformClick()
        ed.dlgFileSave.FileName = Ui.FileIn("never.rtf")
        Dim seen As Date = Nothing
        Ui.Dismissing(Function()
                          ed.Close()
                          Return Nothing
                      End Function, DialogResult.OK,
                      Function(f)
                          If f.GetType().Name = "MessageBoxForm" Then Return DialogResult.Yes
                          If seen = Nothing Then seen = Now
                          Return If((Now - seen).TotalSeconds > 1, DialogResult.Cancel, DialogResult.None)
                      End Function)
        Dim open = Not ed.IsDisposed AndAlso ed.Visible
        Dim text = If(ed.IsDisposed, "", ed.txtResults.Text)
        ed.Dispose()
        Assert.True(open)
        Assert.Equal("typed", text)
    End Sub

    ''' <summary>The text editor, a document saved as a file that cannot be written: a message
    ''' says why, and closing still asks to save the changes.</summary>
    <Fact>
    Public Sub EditorSaveAsThatCannotWriteShowsWhyAndKeepsTheChanges()
        Dim ed As New Torreza.frmViewResults_rchtxt
        ed.Show()
        Ui.Pump()
        ed.txtResults.Text = "typed"
        ed.btnBold.PerformClick()
        Dim saved = Ui.WithFile(ed.dlgFileSave, "/proc/x.rtf", Sub() ed.mnuSaveAs.PerformClick())
        Dim asked = Ui.Dismissing(Sub() ed.Close(), DialogResult.No)
        Assert.Contains(saved.Texts, Function(t) t.Contains("/proc/x.rtf"))
        Assert.Contains(asked.Texts, Function(t) t.Contains("save changes"))
    End Sub
End Class
