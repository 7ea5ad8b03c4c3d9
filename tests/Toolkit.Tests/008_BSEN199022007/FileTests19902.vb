Imports Xunit

''' <summary>BS_EN_19902_2007's input file, saved and opened through its menus and file dialogs.</summary>
<Collection("BS EN programs")>
Public Class FileTests19902

    <Fact>
    Public Sub SavedInputFileOpensToTheSameInputs()
        Dim f = MemberCheckTests19902.OpenMain()
        f.lstSections.SelectedItem = "CHS 219.1x8.0"
        f.txtInput_4.Text = "3000"
        f.txtInput_5.Text = "3000"
        f.txtInput_7.Text = "100"
        Ui.Pump()
        Dim fname = Ui.FileIn("tk008_member.dat")
        IO.File.Delete(fname)
        Ui.WithFile(f.dlgSave, fname, Sub() f.mnuSave.PerformClick())
        Assert.True(IO.File.Exists(fname))

        f.lstSections.SelectedItem = "CHS 168.3x5.0"
        f.txtInput_4.Text = "1000"
        f.txtInput_5.Text = "1000"
        f.txtInput_7.Text = "0"
        Ui.Pump()
        Ui.WithFile(f.dlgOpen, fname, Sub() f.mnuOpen.PerformClick())
        Assert.Equal("CHS 219.1x8.0", f.SectionObject.ID.Trim())
        Assert.Equal(3000.0, Val(f.txtInput_4.Text))
        Assert.Equal(3000.0, Val(f.txtInput_5.Text))
        Assert.Equal(100.0, Val(f.txtInput_7.Text))
        f.Close()
    End Sub

    ''' <summary>
    ''' Continuous beam, two 6 m spans with 10 kN/m on each: the saved file opens in a new
    ''' continuous beam form with both spans' loads.
    ''' </summary>
    <Fact>
    Public Sub ContinuousBeamFileKeepsTheLastSpansLoads()
        Dim f = MemberCheckTests19902.OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        Ui.Pump()
        f.cmdContinuousBeam.PerformClick()
        Ui.Pump()
        Dim s = ToolFormsTests19902.Opened(Of BS_EN_19902_2007.frmSpanAnalysis)()
        s.cboSpans.SelectedIndex = 1
        s.txtSpanL1.Text = "6"
        s.txtSpanL2.Text = "6"
        For Each page In {0, 1}
            s.tabSpanLoads.SelectedIndex = page
            Ui.Pump()
            ToolFormsTests19902.ClickPicture(s.picUDL)
            s.txt_load_w_0.Text = "10"
            s.txt_dist_l_0.Text = "0"
            s.txt_dist_l_1.Text = "6"
            s.cmdAddLoad.PerformClick()
        Next
        Dim fname = Ui.FileIn("tk008_span.txt")
        Ui.WithFile(s.dlgSave, fname, Sub() s.mnuFileSave.PerformClick())
        s.Close()

        f.cmdContinuousBeam.PerformClick()
        Ui.Pump()
        s = ToolFormsTests19902.Opened(Of BS_EN_19902_2007.frmSpanAnalysis)()
        Ui.WithFile(s.dlgOpen, fname, Sub() s.mnuFileOpen.PerformClick())
        Assert.Equal(1, s.dgvSpan1.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        Assert.Equal(1, s.dgvSpan2.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        Assert.Equal(10.0, Val(s.dgvSpan2.Rows(0).Cells(2).Value))
        s.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub ChosenSectionFileIsTheOneTheNextStartShows()
        Dim f = MemberCheckTests19902.OpenMain()
        f.Combo_sect.Text = "European"
        Ui.Pump()
        f.Close()
        Ui.Pump()
        f = MemberCheckTests19902.OpenMain()
        Dim shown = f.Combo_sect.Text
        ' The other tests start from the British sections.
        f.Combo_sect.Text = "British"
        Ui.Pump()
        f.Close()
        Ui.Pump()
        Assert.Equal("European", shown)
    End Sub

End Class
