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

    ''' <summary>Roark case 1c with the load over the whole of a 1200 x 1000 plate (L1/B = 1.2,
    ''' B1/B = 1): beta is 0.30 at a/b = 1 (its table ends at L1/B = 1, the full length) and 0.38
    ''' at a/b = 1.4, so 0.34 at 1.2; 100 kN on t = 10 gives 0.34 x 100000 / 100 = 340 MPa.</summary>
    <Fact>
    Public Sub PlatesCase1cWithTheLoadOverTheWholePlate()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frm_plates
        ShowTool(f)
        Dim asked = Ui.Dismissing(Sub()
                                      f.optCase1_2.Checked = True
                                      f.optCase1_2.PerformClick()
                                      f.txt_input_0.Text = "1200"
                                      f.txt_input_1.Text = "1000"
                                      f.txt_input_2.Text = "10"
                                      f.txt_input_3.Text = "100"
                                      f.txt_input_4.Text = "1200"
                                      f.txt_input_5.Text = "1000"
                                  End Sub)
        Assert.Empty(asked.Texts)
        Assert.Equal("Max. stress (MPa)= 340.00", f.lblResults_5.Text)
        f.Close()
        main.Close()
    End Sub

    ''' <summary>An equal angle: a 12 x 4 leg along x at (6, 2) and a 4 x 12 leg along y at
    ''' (2, 6). Centroid (4, 4), Ixx = Iyy = 64 + 576 + 2 x 48 x 2^2 = 1024, Ixy = -384, so the
    ''' principal axes lie at 45 degrees (Iuu = 1024 + 384 = 1408), and the drawing, sized to the
    ''' extents -4..8 about the centroid, sits in the middle of the picture.</summary>
    <Fact>
    Public Sub ComplexSectionOfAnEqualAngle()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frm_sect_comp
        ShowTool(f)
        For Each leg In {({"12", "4", "0", "6", "2"}), ({"4", "12", "0", "2", "6"})}
            f.txt_rect_0.Text = leg(0) : f.txt_rect_1.Text = leg(1) : f.txt_rect_2.Text = leg(2)
            f.txt_rect_3.Text = leg(3) : f.txt_rect_4.Text = leg(4)
            Assert.Empty(Ui.Dismissing(Sub() f.cmd_elem_0.PerformClick()).Texts)
        Next
        Assert.Equal("1,024.0", f.lbl_out_1.Text)
        Assert.Equal("1,024.0", f.lbl_out_2.Text)
        Assert.Equal("1,408.0", f.lbl_out_9.Text)
        Assert.Equal("45.00", f.lbl_out_19.Text)

        Dim bmp = CType(f.pic_sect.Image, Bitmap)
        Dim left = bmp.Width, right = -1, top = bmp.Height, bottom = -1
        For x = 0 To bmp.Width - 1
            For y = 0 To bmp.Height - 1
                Dim c = bmp.GetPixel(x, y)
                If c.A > 0 AndAlso Not (c.R > 250 AndAlso c.G > 250 AndAlso c.B > 250) Then
                    left = Math.Min(left, x) : right = Math.Max(right, x)
                    top = Math.Min(top, y) : bottom = Math.Max(bottom, y)
                End If
            Next
        Next
        Assert.InRange((left + right) / 2 - bmp.Width / 2, -2, 2)
        Assert.InRange((top + bottom) / 2 - bmp.Height / 2, -2, 2)
        f.Close()
        main.Close()
    End Sub

    ''' <summary>UB 203x133x25 taken in inches: its three plates give A = 2 x 133.2 x 7.8 +
    ''' 5.7 x 187.6 = 3147.24 mm2 = 3147.24 / 25.4^2 = 4.88 in2, and Ixx = 22,981,000 mm4 /
    ''' 25.4^4 = 55.21 in4.</summary>
    <Fact>
    Public Sub ComplexSectionOfAStandardSectionInInches()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frm_sect_comp
        ShowTool(f)
        f.cmd_std_sect.PerformClick()
        f.cboUnits.SelectedIndex = f.cboUnits.Items.IndexOf("inch")
        f.lst_sections.SelectedIndex = f.lst_sections.Items.IndexOf("UB 203x133x25")
        Assert.Equal("4.88", f.lbl_out_0.Text)
        Assert.Equal("55.21", f.lbl_out_1.Text)
        f.Close()
        main.Close()
    End Sub

    ''' <summary>Text saved from the editor, more typed, then the saved file picked from the recent
    ''' files: the editor asks whether to save the typed text before the file replaces it.</summary>
    <Fact>
    Public Sub EditorAsksToSaveTypedTextBeforeOpeningARecentFile()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frmViewResults_rchtxt
        ShowTool(f)
        f.txtResults.Text = "saved text"
        Dim recent = TempFile("recent.txt")
        Ui.WithFile(f.dlgFileSave, recent, Sub() f.mnuSaveAs.PerformClick())
        f.txtResults.Text = "typed"
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtResults, {New KeyEventArgs(Keys.D)})
        Dim item = f.mnuRecentFiles.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text.Contains("tk019_recent.txt"))
        Dim asked = Ui.Dismissing(Sub() item.PerformClick(), DialogResult.No)
        Assert.Contains(asked.Texts, Function(t) t.Contains("save changes"))
        Assert.Equal("saved text", f.txtResults.Text.Trim())
        f.Close()
        main.Close()
    End Sub

    ''' <summary>1 ft = 0.0003048 km, shown in the scientific form the inch and yard rows use;
    ''' 100 ton/ft2 (long tons, 2240 lb) = 224,000 psf = 1,555.556 psi = 1.556 ksi.</summary>
    <Fact>
    Public Sub UnitConversionOfAFootAndOfTonsPerSquareFoot()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frm_convert_units
        ShowTool(f)
        f.opt_L_4.Checked = True
        f.txt_L.Text = "1"
        Assert.Equal("3.05E-04", f.lbl_m_L_2.Text)
        f.opt_S_8.Checked = True
        f.txt_S.Text = "100"
        Assert.Equal("1,555.556", f.lbl_i_S_0.Text)
        Assert.Equal("1.556", f.lbl_i_S_2.Text)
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

    ''' <summary>A complex section with one 50 x 5 rectangle (A = 250) on screen.</summary>
    Private Shared Function ComplexSectionOfOneRectangle() As ToolkitMain.frm_sect_comp
        Dim f As New ToolkitMain.frm_sect_comp
        ShowTool(f)
        f.txt_rect_0.Text = "50" : f.txt_rect_1.Text = "5" : f.txt_rect_2.Text = "0"
        f.txt_rect_3.Text = "0" : f.txt_rect_4.Text = "0"
        Ui.Dismissing(Sub() f.cmd_elem_0.PerformClick())
        Assert.Equal("250.0", f.lbl_out_0.Text)
        Return f
    End Function

    Private Shared Function IsRecentFile(f As ToolkitMain.frm_sect_comp, fname As String) As Boolean
        Return f.mnuFileM.DropDownItems.Cast(Of ToolStripItem)().Any(Function(i) i.Text.Contains(IO.Path.GetFileName(fname)))
    End Function

    ''' <summary>A file whose two elements are both numbered 1, and one cut off inside its second
    ''' element: each is refused with a message, the section on screen stays as it was, and
    ''' neither file joins the recent files.</summary>
    <Fact>
    Public Sub ComplexSectionFileThatCannotBeReadLeavesTheSectionAsItWas()
        Dim main = LauncherTests.StartLauncher()
        Dim f = ComplexSectionOfOneRectangle()
        Dim element = Function(n As String) n & vbLf & "R" & vbLf & "100" & vbLf & "10" & vbLf & "0" & vbLf & "0" & vbLf & "0" & vbLf & "0" & vbLf
        For Each body In {"2" & vbLf & element("1") & element("1"), "2" & vbLf & element("1") & "2" & vbLf & "R" & vbLf & "100" & vbLf}
            Dim fname = TempFile("bad" & Guid.NewGuid().ToString("N") & ".dat")
            IO.File.WriteAllText(fname, body)
            Dim asked = Ui.WithFile(f.dlgOpen, fname, Sub() f.cmd_DataRestore.PerformClick())
            IO.File.Delete(fname)
            Assert.Contains(asked.Texts, Function(t) t.StartsWith("File error: Cannot read"))
            Assert.Equal(1, f.grdElements.RowCount)
            Assert.Equal("250.0", f.lbl_out_0.Text)
            Assert.False(IsRecentFile(f, fname))
        Next
        f.Close()
        main.Close()
    End Sub

    ''' <summary>Saving into a folder that takes no new files says that the section was not
    ''' saved, and the name does not join the recent files.</summary>
    <Fact>
    Public Sub ComplexSectionThatCannotBeSavedSaysSo()
        Dim main = LauncherTests.StartLauncher()
        Dim f = ComplexSectionOfOneRectangle()
        Dim fname = "/proc/tk019_section" & Guid.NewGuid().ToString("N") & ".dat"
        Dim asked = Ui.WithFile(f.dlgSave, fname, Sub() f.cmd_DataSave.PerformClick())
        Assert.Contains(asked.Texts, Function(t) t.StartsWith("File error: Cannot save"))
        Assert.False(IsRecentFile(f, fname))
        f.Close()
        main.Close()
    End Sub

    ''' <summary>With its only element deleted the section has nothing to print.</summary>
    <Fact>
    Public Sub ComplexSectionWithItsLastElementDeletedHasNothingToPrint()
        Dim main = LauncherTests.StartLauncher()
        Dim f = ComplexSectionOfOneRectangle()
        Ui.Dismissing(Sub() f.cmdDeleteElement.PerformClick())
        Assert.Equal(0, f.grdElements.RowCount)
        Dim asked = Ui.Dismissing(Sub() f.mnuPrint.PerformClick(), DialogResult.Cancel)
        Assert.Empty(asked.Texts)
        Assert.Equal("Insufficient input data", f.lbl_error.Text)
        f.Close()
        main.Close()
    End Sub

    ''' <summary>Of two rectangles, the second (80 x 5 at y = 100) picked in the grid and
    ''' deleted: the first (50 x 5, A = 250) is the one that stays.</summary>
    <Fact>
    Public Sub ComplexSectionDeletesTheElementPickedInTheGrid()
        Dim main = LauncherTests.StartLauncher()
        Dim f = ComplexSectionOfOneRectangle()
        f.txt_rect_0.Text = "80" : f.txt_rect_4.Text = "100"
        Ui.Dismissing(Sub() f.cmd_elem_0.PerformClick())
        Assert.Equal(2, f.grdElements.RowCount)
        f.grdElements.CurrentCell = f.grdElements.Rows(1).Cells(2)
        Ui.Dismissing(Sub() f.cmdDeleteElement.PerformClick())
        Assert.Equal(1, f.grdElements.RowCount)
        Assert.Equal("50.00", CStr(f.grdElements.Rows(0).Cells(2).Value))
        Assert.Equal("250.0", f.lbl_out_0.Text)
        f.Close()
        main.Close()
    End Sub

    ''' <summary>Print preview (printer dialog OK), the preview's Print once the preview has drawn
    ''' its pages, then the preview closed; returns the number of pages that Print ran.</summary>
    Friend Shared Function PagesPrintedFromPreview(preview As ToolStripItem) As Integer
        Dim pages = -1
        Ui.Dismissing(Function()
                          preview.PerformClick()
                          Return Nothing
                      End Function, DialogResult.OK,
                      Function(w)
                          Dim pp = TryCast(w, PrintPreviewDialog)
                          If pp Is Nothing Then Return DialogResult.OK
                          If pages < 0 Then
                              pages = 0
                              Dim c = pp.PrintPreviewControl
                              c.DrawToBitmap(New Bitmap(c.Width, c.Height), New Rectangle(0, 0, c.Width, c.Height))
                              AddHandler pp.Document.PrintPage, Sub() pages += 1
                              ' Mono's Print button only writes to the console; a preview's Print button
                              ' prints the preview's document, as here.
                              pp.Document.Print()
                              pp.Close()
                          End If
                          Return DialogResult.None
                      End Function)
        Return pages
    End Function

    ''' <summary>A results text of several pages previewed, then printed from the preview: every
    ''' page is printed, not only what the preview left over.</summary>
    <Fact>
    Public Sub EditorPrintsAllPagesFromThePrintPreview()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frmViewResults_rchtxt
        ShowTool(f)
        f.txtResults.Text = "first" & String.Concat(Enumerable.Range(1, 200).Select(Function(i) vbCrLf & "line " & i))
        ' 201 lines of 8.25 pt type do not fit on one sheet.
        Assert.InRange(PagesPrintedFromPreview(f.mnuPrintPreview), 2, 20)
        f.Dispose()
        main.Close()
    End Sub

    ''' <summary>A bold word and a plain one selected together, then the mouse moved over the font
    ''' name and size boxes: the word stays bold.</summary>
    <Fact>
    Public Sub EditorLeavesTheSelectionAloneWhenTheMouseCrossesTheFontBoxes()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frmViewResults_rchtxt
        ShowTool(f)
        f.txtResults.Text = "bold plain"
        f.txtResults.Select(0, 4)
        f.btnBold.PerformClick()
        f.txtResults.SelectAll()
        Dim enter = GetType(ToolStripItem).GetMethod("OnMouseEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        enter.Invoke(f.cboFont, {EventArgs.Empty})
        enter.Invoke(f.cboFontSize, {EventArgs.Empty})
        f.txtResults.Select(0, 4)
        Assert.True(f.txtResults.SelectionFont.Bold)
        Ui.Dismissing(Sub() f.Close(), DialogResult.No)
        main.Close()
    End Sub

    ''' <summary>A bold word saved as "....RTF", then saved again: both times the file is rich text.</summary>
    <Fact>
    Public Sub EditorSavesAnUpperCaseRtfNameAsRichText()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frmViewResults_rchtxt
        ShowTool(f)
        f.txtResults.Text = "bold plain"
        f.txtResults.Select(0, 4)
        f.btnBold.PerformClick()
        Dim fname = TempFile("upper.RTF")
        Ui.WithFile(f.dlgFileSave, fname, Sub() f.mnuSaveAs.PerformClick())
        Assert.StartsWith("{\rtf", IO.File.ReadAllText(fname))
        f.txtResults.Select(5, 5)
        f.btnBold.PerformClick()
        IO.File.Delete(fname)
        Ui.Dismissing(Sub() f.mnuSave.PerformClick())
        Assert.StartsWith("{\rtf", IO.File.ReadAllText(fname))
        f.Close()
        main.Close()
    End Sub

    ''' <summary>Only a superscript, or only a font from the font dialog, then the editor closed: it
    ''' asks whether to save the change.</summary>
    <Fact>
    Public Sub EditorAsksToSaveASuperscriptOrAFontDialogChange()
        Dim main = LauncherTests.StartLauncher()
        For Each change In {"superscript", "font"}
            Dim f As New ToolkitMain.frmViewResults_rchtxt
            ShowTool(f)
            f.txtResults.Text = "x2"
            f.txtResults.Select(1, 1)
            If change = "font" Then Ui.Dismissing(Sub() f.mnuFontM.PerformClick()) Else f.btnSuperscript.PerformClick()
            Dim asked = Ui.Dismissing(Sub() f.Close(), DialogResult.No)
            Assert.Contains(asked.Texts, Function(t) t.Contains("save changes"))
        Next
        main.Close()
    End Sub

    ''' <summary>A changed document never saved, then closed: Yes to saving, then the Save As
    ''' cancelled keeps the editor open with its text.</summary>
    <Fact>
    Public Sub EditorStaysOpenWhenTheSaveAsOnClosingIsCancelled()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frmViewResults_rchtxt
        ShowTool(f)
        f.txtResults.Text = "unsaved work"
        f.txtResults.Select(0, 8)
        f.btnBold.PerformClick()
        Dim asked = Ui.Dismissing(Function()
                                      f.Close()
                                      Return Nothing
                                  End Function, DialogResult.Yes,
                                  Function(w) If(w.GetType().Name = "MessageBoxForm", DialogResult.Yes, DialogResult.Cancel))
        Assert.Contains(asked.Texts, Function(t) t.Contains("save changes"))
        Assert.True(f.Visible)
        Assert.Equal("unsaved work", f.txtResults.Text.Trim())
        Ui.Dismissing(Sub() f.Close(), DialogResult.No)
        main.Close()
    End Sub

    ''' <summary>Save As to a place that cannot be written: a message, and the document is still
    ''' changed, so closing asks to save it.</summary>
    <Fact>
    Public Sub EditorSaveAsThatCannotWriteShowsAMessage()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frmViewResults_rchtxt
        ShowTool(f)
        f.txtResults.Text = "unsaved work"
        f.txtResults.Select(0, 8)
        f.btnBold.PerformClick()
        Dim asked = Ui.WithFile(f.dlgFileSave, "/proc/x.rtf", Sub() f.mnuSaveAs.PerformClick())
        Assert.Contains(asked.Texts, Function(t) t.Contains("/proc/x.rtf"))
        asked = Ui.Dismissing(Sub() f.Close(), DialogResult.No)
        Assert.Contains(asked.Texts, Function(t) t.Contains("save changes"))
        main.Close()
    End Sub
End Class
