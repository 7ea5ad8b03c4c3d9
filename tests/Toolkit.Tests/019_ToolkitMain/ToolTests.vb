Imports Xunit

''' <summary>The launcher's own tools, each opened (after the launcher has started) and driven
''' from its screen as a user would.</summary>
Public Class ToolTests

    Friend Shared Function TempFile(name As String) As String
        Return Ui.FileIn("tk019_" & name)
    End Function

    ''' <summary>Shows a tool; nothing may ask anything on the way.</summary>
    Friend Shared Sub ShowTool(f As Form)
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim asked = Ui.Dismissing(Sub()
                                      f.Show()
                                      Ui.Pump()
                                  End Sub, DialogResult.Cancel)
        Assert.Empty(asked.Texts)
    End Sub

    ''' <summary>Roark case 1a: a/b = 2 gives beta = 0.6102, stress = beta q b^2 / t^2.</summary>
    <Fact>
    Public Sub PlatesCase1aStressAndDataFileRoundTrip()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frm_plates
        ShowTool(f)
        f.optCase1_0.Checked = True
        f.optCase1_0.PerformClick()
        f.txt_input_0.Text = "1000"
        f.txt_input_1.Text = "500"
        f.txt_input_2.Text = "10"
        f.txt_input_3.Text = "100"
        ' 0.6102 x 100 kPa x 500^2 / 10^2 / 1000 = 152.55 MPa
        Assert.Equal("Max. stress  (MPa) = 152.55", f.lblResults_5.Text)

        Dim fname = TempFile("plates.dat")
        Ui.WithFile(f.dlgSave, fname, Sub() f.mnuSave.PerformClick())
        Assert.True(IO.File.Exists(fname))
        f.Close()
        ' Reopened in a fresh window, where no case has been clicked yet.
        f = New ToolkitMain.frm_plates
        ShowTool(f)
        Ui.WithFile(f.dlgOpen, fname, Sub() f.mnuOpen.PerformClick())
        Assert.Equal("10", f.txt_input_2.Text.Trim())
        Assert.Equal("Max. stress  (MPa) = 152.55", f.lblResults_5.Text)
        f.Close()
        main.Close()
    End Sub

    ''' <summary>I section D 300, B 150, T 10, t 8: A = 2 x 1500 + 280 x 8 = 5240 mm2,
    ''' Ixx = 150 x 300^3/12 - 142 x 280^3/12 = 77,734,666.7 mm4.</summary>
    <Fact>
    Public Sub SectionPropertiesOfAnISectionAndADatabaseSection()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frm_sect_props
        ShowTool(f)
        f.GetType().GetMethod("img_sec_0_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
        f.txt_input_0.Text = "300"
        f.txt_input_1.Text = "150"
        f.txt_input_2.Text = "10"
        f.txt_input_3.Text = "8"
        Assert.Equal("5,240.0", f.lbl_result_0.Text)
        Assert.Equal("77,734,666.7", f.lbl_result_1.Text)

        ' UB 203x133x25 from the British table: A = 3200 mm2 = 25.1 kg/m
        f.lst_sections.SelectedIndex = f.lst_sections.Items.IndexOf("UB 203x133x25")
        Assert.Equal("D = 203.2", f.lbl_sect_dat_0.Text)
        Assert.Equal("25.1 kg/m", f.lbl_sect_dat_4.Text)
        f.Close()
        main.Close()
    End Sub

    ''' <summary>The section's inputs and results printed go to the PDF printer.</summary>
    <Fact>
    Public Sub SectionPropertiesPrintToPdf()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frm_sect_props
        ShowTool(f)
        f.GetType().GetMethod("img_sec_0_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
        f.txt_input_0.Text = "300"
        f.txt_input_1.Text = "150"
        f.txt_input_2.Text = "10"
        f.txt_input_3.Text = "8"
        Dim pdfDir = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim before = If(IO.Directory.Exists(pdfDir), IO.Directory.GetFiles(pdfDir, "*.pdf"), New String() {})
        Ui.Dismissing(Sub() f.mnuPrint.PerformClick())
        f.Close()
        main.Close()
        Dim printed As New List(Of String)
        For i = 1 To 40
            If IO.Directory.Exists(pdfDir) Then printed = IO.Directory.GetFiles(pdfDir, "*.pdf").Except(before).ToList()
            If printed.Count > 0 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotEmpty(printed)
    End Sub

    ''' <summary>One 100 x 10 rectangle: A = 1000, Ixx = 100 x 10^3 / 12 = 8333.3,
    ''' Iyy = 10 x 100^3 / 12 = 833,333.3; a second one 100 above doubles the area and puts the
    ''' centroid at y = 50.</summary>
    <Fact>
    Public Sub ComplexSectionFromElementsSavedAndRestored()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frm_sect_comp
        ShowTool(f)
        f.txt_rect_0.Text = "100"
        f.txt_rect_1.Text = "10"
        f.txt_rect_2.Text = "0"
        f.txt_rect_3.Text = "0"
        f.txt_rect_4.Text = "0"
        Ui.Dismissing(Sub() f.cmd_elem_0.PerformClick())
        Assert.Equal("1,000.0", f.lbl_out_0.Text)
        Assert.Equal("8,333.3", f.lbl_out_1.Text)
        Assert.Equal("833,333.3", f.lbl_out_2.Text)

        f.txt_rect_4.Text = "100"
        Ui.Dismissing(Sub() f.cmd_elem_0.PerformClick())
        Assert.Equal("2,000.0", f.lbl_out_0.Text)
        Assert.Equal("50.00", f.lbl_out_18.Text)
        Assert.NotNull(f.pic_sect.Image)

        Dim fname = TempFile("complex.dat")
        Ui.WithFile(f.dlgSave, fname, Sub() f.cmd_DataSave.PerformClick())
        Assert.True(IO.File.Exists(fname))
        Ui.Dismissing(Sub() f.cmd_new_sect.PerformClick())
        Assert.Equal("", f.lbl_out_0.Text)
        Ui.WithFile(f.dlgOpen, fname, Sub() f.cmd_DataRestore.PerformClick())
        Assert.Equal("2,000.0", f.lbl_out_0.Text)

        Ui.Dismissing(Sub() f.cmdViewSection.PerformClick())
        Dim v = Application.OpenForms.OfType(Of ToolkitMain.frmViewComplexSection)().FirstOrDefault()
        Assert.NotNull(v)
        Assert.NotNull(v.picSection.Image)
        v.Close()
        f.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub UnitConversionOfALength()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frm_convert_units
        ShowTool(f)
        f.opt_L_1.Checked = True
        f.txt_L.Text = "2"
        ' 2 m = 2000 mm = 78.740 in = 6.562 ft
        Assert.Equal("2,000.000", f.lbl_m_L_0.Text)
        Assert.Equal("78.740", f.lbl_i_L_0.Text)
        Assert.Equal("6.562", f.lbl_i_L_1.Text)
        ' 145.038 psi = 10 bar (14.7 psi is an atmosphere, not a bar)
        f.opt_S_5.Checked = True
        f.txt_S.Text = "145.038"
        Assert.Equal("10.000", f.lbl_m_S_4.Text)
        f.Close()
        main.Close()
    End Sub
End Class
