Imports Xunit
Imports CSA_S16_09

Namespace CsaS1609

    ''' <summary>CSA S16-09 resistances of a slender tube, a fabricated box in shear and a slender-web girder.</summary>
    Public Class CsaResistanceTests

        ''' <summary>
        ''' A 900 x 6.35 tube has D/t = 141.7, above 23 000/Fy: it is class 4 and its area is taken
        ''' with De = 23 000 t/Fy (13.3.5), so Ae/A = (De - t)/(D - t) = 0.46 at Fy 350.
        ''' </summary>
        <Fact>
        Public Sub SlenderTubeInCompressionUsesReducedArea()
            Dim f = CsaMemberTests.Start()
            Try
                Dim fname = Ui.FileIn("tk010_thinpipe.dat")
                IO.File.WriteAllLines(fname, {"PIPE900THIN      900.0 6.35"})
                Ui.WithFile(f.dlgOpen, fname, Sub() f.Combo_sect.Text = "Your data file")
                Pump()
                f.lstSections.SelectedIndex = 0
                Pump()
                CsaMemberTests.Loads(f, "3000", "500", "10")
                f.cmdMoreData.PerformClick()
                Pump()
                Dim cd = Application.OpenForms.OfType(Of CSA_S16_09.frmCodeData)().Last()
                Dim fy = Val(f.lbl_Fy.Text)
                Dim de = 6.35 * 23000 / fy
                Assert.Contains("(Ae/A) = " & ((de - 6.35) / (900 - 6.35)).ToString("0.00"), cd.txtData.Text)
                cd.Close()
            Finally
                f.Combo_sect.Text = "American"
                Pump()
                f.Close()
            End Try
        End Sub

        ''' <summary>
        ''' A fabricated box has two webs of clear depth D - 2t in shear; the rolled one two of
        ''' D - 4t. For HSS6X6X3/8 (stocky webs, Fs = 0.66 Fy both) Vr goes up by 134.7/117.0.
        ''' </summary>
        <Fact>
        Public Sub FabricatedBoxCountsBothWebsInShear()
            Dim f = CsaMemberTests.Start()
            Try
                CsaMemberTests.SelectSection(f, "HSS6X6X3/8")
                f.optManufacture_0.Checked = True
                CsaMemberTests.Loads(f, "3000", "50", "10")
                Dim rolled = Val(f.lbl_Pv_dat.Text.Replace(",", ""))
                f.optManufacture_1.Checked = True
                Pump()
                Dim fabricated = Val(f.lbl_Pv_dat.Text.Replace(",", ""))
                Assert.Equal((152.4 - 2 * 8.86) / (152.4 - 4 * 8.86), fabricated / rolled, 2)
            Finally
                f.optManufacture_0.Checked = True
                Pump()
                f.Close()
            End Try
        End Sub

        ''' <summary>
        ''' A 1500 deep girder with an 8 mm web (h/w = 180) under 3000 kNm exceeds the 14.3.4 web
        ''' limit 1900/(Mf/phi S)^0.5; its 400 x 30 flanges are class 1, which 14.3.4 allows, so the
        ''' check goes on with the reduced Mr' instead of stopping on a flange error.
        ''' </summary>
        <Fact>
        Public Sub SlenderWebGirderWithCompactFlangesIsChecked()
            Dim f = CsaMemberTests.Start()
            Try
                Dim fname = Ui.FileIn("tk010_girder.dat")
                IO.File.WriteAllLines(fname, {"PG1500X400      1500.0 400.0 8.0 30.0"})
                Ui.WithFile(f.dlgOpen, fname, Sub() f.Combo_sect.Text = "Your data file")
                Pump()
                f.lstSections.SelectedIndex = 0
                Pump()
                CsaMemberTests.Loads(f, "3000", "50", "3000")
                Dim errs = f.lstErrors.Items.Cast(Of Object)().Select(Function(o) o.ToString()).ToList()
                Assert.DoesNotContain(errs, Function(m) m.Contains("14.3.4"))
                Assert.True(CsaMemberTests.Passes(f))
            Finally
                f.Combo_sect.Text = "American"
                Pump()
                f.Close()
            End Try
        End Sub

        ''' <summary>
        ''' A 1200 deep girder with a 6 mm web, 3 m unbraced: under 2000 kNm its web exceeds the
        ''' 14.3.4 limit and the details give Mr' = Mr [factor]; Mrx shown is Mrx under 100 kNm (no
        ''' reduction, same 13.6 Mr) times that factor.
        ''' </summary>
        <Fact>
        Public Sub SlenderWebGirderUnbracedTakesTheWebReduction()
            Dim f = CsaMemberTests.Start()
            Try
                Dim fname = Ui.FileIn("tk010_girder6.dat")
                IO.File.WriteAllLines(fname, {"W1200X300G      1200.0 300.0  6.0 20.0"})
                Ui.WithFile(f.dlgOpen, fname, Sub() f.Combo_sect.Text = "Your data file")
                Pump()
                f.lstSections.SelectedIndex = 0
                Pump()
                CsaMemberTests.Loads(f, "3000", "0", "100")
                Dim mr = Val(f.lbl_Mx_dat.Text.Replace(",", ""))
                CsaMemberTests.Loads(f, "3000", "0", "2000")
                Dim reduced = Val(f.lbl_Mx_dat.Text.Replace(",", ""))
                f.cmdMoreData.PerformClick()
                Pump()
                Dim cd = Application.OpenForms.OfType(Of CSA_S16_09.frmCodeData)().Last()
                Dim m = System.Text.RegularExpressions.Regex.Match(cd.txtData.Text, "Mr' = Mr \[ ([0-9.]+) \]")
                cd.Close()
                Assert.True(m.Success)
                Assert.True(Val(m.Groups(1).Value) < 1)
                Assert.Equal(Val(m.Groups(1).Value), reduced / mr, 2)
            Finally
                f.Combo_sect.Text = "American"
                Pump()
                f.Close()
            End Try
        End Sub
    End Class
End Namespace
