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
End Class
