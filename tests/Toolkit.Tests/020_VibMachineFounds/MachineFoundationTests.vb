Imports Xunit
Imports VibMachineFounds

Namespace VibMachineFoundation

    ''' <summary>
    ''' frmMain as the start shows it (the default instance: the analysis hands its results back to
    ''' it), with a 10 t block 2 x 2 x 1 m on the soil or on four piles.
    ''' </summary>
    Public Class MachineFoundationTests

        Private Shared Function Start() As frmMain
            ' a fresh form for every test
            VibMachineFounds.My.MyProject.Forms.frmMain = Nothing
            Dim f = VibMachineFounds.My.MyProject.Forms.frmMain
            f.Show()
            Pump()
            ' the block: foundation, mass 10, dimensions 2 x 2 x 1, centre 0.5 above the base
            f.gridMass.Rows.Add("block", "F", "10", "L", "2", "2", "1", "0", "0", "0.5")
            ' a vertical disturbing force of 1 at 10 Hz
            f.txtForcingLoads_4.Text = "1"
            f.txtforcingFreq_4.Text = "10"
            Return f
        End Function

        Private Shared Sub Piles(f As frmMain)
            For Each xy In {"-1,-1", "1,-1", "1,1", "-1,1"}
                f.gridPiles.Rows.Add(xy.Split(","c)(0), xy.Split(","c)(1))
            Next
            f.txtPileData_0.Text = "0.3"
        End Sub

        <Fact>
        Public Sub SlabNaturalFrequenciesMatchTheHandCalculation()
            Dim f = Start()
            Try
                f.optSlabDims_0.Checked = True            ' slab by its lengths Lx, Ly
                f.txtSlabL_0.Text = "2"
                f.txtSlabL_1.Text = "2"
                f.txtSoilPropSlab_0.Text = "50000"         ' Cu
                f.txtSoilPropSlab_1.Text = "25000"         ' Cr
                f.txtSoilPropSlab_2.Text = "100000"        ' C phi
                f.txtSoilPropSlab_3.Text = "30000"         ' Cs
                f.tabMain.SelectedTab = f._tabMain_TabPage2
                f.cmdRunCP2012.PerformClick()
                Dim r = f.txtResults.Text
                ' fnZ = sqrt(Cu A / m) = sqrt(50000 x 4 / 10) = 141.42 rad/s = 22.508 Hz
                Assert.Contains("Vertical      fnZ = 22.508", r)
                ' fnH = sqrt(Cr A / m) = sqrt(25000 x 4 / 10) = 100 rad/s = 15.915 Hz
                Assert.Contains("Horizontal    fnH = 15.915", r)
                Assert.NotNull(f.ResultsObject)
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub PiledNaturalFrequenciesMatchTheHandCalculation()
            Dim f = Start()
            Try
                Piles(f)
                f.txtPileSoilProps_0.Text = "100000"       ' Kv per pile
                f.txtPileSoilProps_1.Text = "50000"        ' Kh per pile
                f.txtPileSoilProps_2.Text = "1"
                f.txtPileSoilProps_3.Text = "1"
                f.txtPileSoilProps_4.Text = "0"
                f.tabMain.SelectedTab = f._tabMain_TabPage3
                f.cmdRunPiles.PerformClick()
                Dim r = f.txtResults.Text
                ' fnZ = sqrt(Kv n / m) = sqrt(1e5 x 4 / 10) = 200 rad/s = 31.831 Hz
                Assert.Contains("Vertical      fnZ = 31.831", r)
                ' fnH = sqrt(Kh n / m) = sqrt(5e4 x 4 / 10) = 141.42 rad/s = 22.508 Hz
                Assert.Contains("Horizontal    fnH = 22.508", r)
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub MassPropertiesCombineTheParts()
            Dim f = Start()
            Try
                f.gridMass.Rows.Add("motor", "E", "2", "L", "1", "1", "1", "0", "0", "2")
                f.cmdMassGenProps.PerformClick()
                Dim r = f.txtResults.Text
                Assert.Contains("Mass = 12", r)
                ' combined centre of gravity z = (10 x 0.5 + 2 x 2) / 12 = 0.75
                Assert.Contains("Z=0.750", r)
                f.cmdMass_0.PerformClick()
                Assert.Equal(0, f.gridMass.Rows.Cast(Of DataGridViewRow)().Count(Function(row) Not row.IsNewRow))
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub PileGroupPropertiesAndGeneratedPiles()
            Dim f = Start()
            Try
                Piles(f)
                f.tabMain.SelectedTab = f._tabMain_TabPage3
                f.cmdPilesGetProperties.PerformClick()
                Dim r = f.txtResults.Text
                Assert.Contains("No. piles    = 4", r)
                ' Ixx = sum y^2 = 4 x 1
                Assert.Contains("Ixx (sum Ycoord^2) = 4.00", r)

                f.txtPiles_0.Text = "3"
                f.txtPiles_4.Text = "X"
                f.txtPiles_1.Text = "0"
                f.txtPiles_2.Text = "3"
                f.txtPiles_3.Text = "1.5"
                f.cmdGeneratePiles.PerformClick()
                Dim rows = f.gridPiles.Rows.Cast(Of DataGridViewRow)().Where(Function(row) Not row.IsNewRow).ToList()
                Assert.Equal(7, rows.Count)
                Assert.Equal("3", CStr(rows(6).Cells(0).Value))
                Assert.Equal("3", CStr(rows(6).Cells(1).Value))
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub SavedFileOpensAgainWithTheSameInput()
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "vibfound_test.dat")
            Dim f = Start()
            Try
                Piles(f)
                f.txtSlabL_0.Text = "2.5"
                f.txtSoilPropSlab_0.Text = "50000"
                ' Mono's save dialog cannot be answered here: the save runs as File/Save does
                ' after the dialog (grids read, then SaveData).
                For Each m In {"ReadMassGrid", "ReadPilesGrid", "ReadDataPointsGrid"}
                    GetType(frmMain).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
                Next
                GetType(frmMain).GetMethod("SaveData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {file})
                Assert.True(IO.File.Exists(file))

                f.gridMass.Rows.Clear()
                f.gridPiles.Rows.Clear()
                f.txtSlabL_0.Text = ""
                f.txtSoilPropSlab_0.Text = ""
                f.txtForcingLoads_4.Text = ""
                ' open it again from the recent files list
                Dim item = f.mnuRecentFiles.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text.Contains("vibfound_test.dat"))
                item.PerformClick()
                Pump()
                Assert.Equal("2.5", f.txtSlabL_0.Text)
                Assert.Equal("50000", f.txtSoilPropSlab_0.Text)
                Assert.Equal("1", f.txtForcingLoads_4.Text)
                Assert.Equal("10", f.txtforcingFreq_4.Text)
                Dim mass = f.gridMass.Rows(0)
                Assert.Equal("block", CStr(mass.Cells(0).Value))
                Assert.Equal(10.0, CDbl(mass.Cells(2).Value))
                Assert.Equal(4, f.gridPiles.Rows.Cast(Of DataGridViewRow)().Count(Function(row) Not row.IsNewRow))
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub ModelPlotShowsTheBlockAndThePiles()
            Dim f = Start()
            Try
                Piles(f)
                f.tabMain.SelectedTab = f._tabMain_TabPage3
                f.cmdPilesModelPlot.PerformClick()
                Pump()
                Dim p = Application.OpenForms.OfType(Of frmPlotAPI)().Single()
                Assert.Equal(6, p.PlottingFacesCollection.Count)         ' the block's six faces
                Assert.Contains(p.NodeCollection.Cast(Of cNode)(), Function(n) n.ID > 3000)   ' pile heads
                Assert.NotNull(p.picPlot.Image)
                p.Close()
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>A 10 x 10 slab with a corner at the origin: its plot is scaled and centred in the
        ''' slab's own picture, so the square's two sides sit the same distance in from its edges.</summary>
        <Fact>
        Public Sub SlabPlotIsCentredInItsPicture()
            Dim f = Start()
            Try
                f.tabMain.SelectedTab = f._tabMain_TabPage2
                f.optSlabDims_0.Checked = True            ' Length, then Coordinates, as a user picks it
                f.optSlabDims_1.Checked = True
                Dim xy = {f.txtSlabCoord_0, f.txtSlabCoord_1, f.txtSlabCoord_2, f.txtSlabCoord_3,
                          f.txtSlabCoord_4, f.txtSlabCoord_5, f.txtSlabCoord_6, f.txtSlabCoord_7}
                Dim values = {"0", "0", "10", "0", "10", "10", "0", "10"}
                For i = 0 To 7
                    xy(i).Text = values(i)
                Next
                Pump()
                f.cmdSlabPlot.PerformClick()
                Dim bmp = CType(f.picSlabPlot.Image, Bitmap)
                ' the square's sides: the columns drawn dark over most of the square's height
                Dim sides As New List(Of Integer)
                For x = 0 To bmp.Width - 1
                    Dim dark = 0
                    For y = 0 To bmp.Height - 1
                        If bmp.GetPixel(x, y).R < 160 Then dark += 1
                    Next
                    If dark > bmp.Width / 4 Then sides.Add(x)
                Next
                Assert.InRange((sides.Min() + sides.Max()) / 2 - bmp.Width / 2, -1, 1)
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub UnitsHelpAndDefinitions()
            Dim f = Start()
            Try
                f.cmdUnitsHelp_0.PerformClick()
                Pump()
                Assert.Contains("consistent units", Application.OpenForms.OfType(Of frmUnitsHelp)().Single().lblUnits.Text)
                f.mnuViewDefinitions.PerformClick()
                Pump()
                Assert.NotEmpty(Application.OpenForms.OfType(Of frmDefinitions)())
            Finally
                For Each extra In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot f).ToList()
                    extra.Close()
                Next
                f.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Four piles at x = +/-2, y = +/-1 (Ixx = sum y^2 = 4, Iyy = sum x^2 = 16) under the block
        ''' moved to y = 0.5: the static moment W x 0.5 and the dynamic moment Pz x 0.5 about X share
        ''' out by y / Ixx.
        ''' </summary>
        <Fact>
        Public Sub PileLoadsShareTheMomentAboutXBySumOfYSquared()
            Dim f = Start()
            Try
                f.gridMass.Rows(0).Cells(8).Value = "0.5"
                For Each xy In {"-2,-1", "2,-1", "2,1", "-2,1"}
                    f.gridPiles.Rows.Add(xy.Split(","c)(0), xy.Split(","c)(1))
                Next
                f.txtPileData_0.Text = "0.3"
                f.txtPileSoilProps_0.Text = "100000"
                f.txtPileSoilProps_1.Text = "50000"
                f.txtPileSoilProps_2.Text = "1"
                f.txtPileSoilProps_3.Text = "1"
                f.txtPileSoilProps_4.Text = "0"
                f.tabMain.SelectedTab = f._tabMain_TabPage3
                f.cmdRunPiles.PerformClick()
                ' pile 3 at (2, 1): PZ = 1/4 + 0.5 x 1/4 = 0.375; Pz (static) = 98.1/4 + 49.05 x 1/4 = 36.79
                Assert.Contains("3  2.00   1.00  0.00E+00   0.00E+00   3.75E-01   3.68E+01", f.txtResults.Text)
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub PastingRowsThatEndWithALineBreakFillsTheSelectedCells()
            Dim f = Start()
            Try
                f.gridMass.Rows.Add("motor", "E", "2", "L", "1", "1", "1", "0", "0", "2")
                f.gridMass.Rows.Add("pump", "E", "3", "L", "1", "1", "1", "0", "0", "2")
                ' two masses copied from a spreadsheet column, pasted over the two equipment masses
                Clipboard.SetText("5" & Environment.NewLine & "6" & Environment.NewLine)
                f.gridMass.CurrentCell = f.gridMass.Rows(1).Cells(2)
                f.gridMass.Rows(2).Cells(2).Selected = True
                Dim answered = Ui.Dismissing(Sub() f.dgvContextPaste.PerformClick())
                Assert.Empty(answered.Texts)
                Assert.Equal("5", CStr(f.gridMass.Rows(1).Cells(2).Value))
                Assert.Equal("6", CStr(f.gridMass.Rows(2).Cells(2).Value))
            Finally
                f.Close()
            End Try
        End Sub
    End Class
End Namespace
