Imports Xunit

''' <summary>BS_EN_1993_2005's input file, saved and opened through its menus and file dialogs.</summary>
<Collection("BS EN programs")>
Public Class FileTests1993

    <Fact>
    Public Sub SavedInputFileOpensToTheSameInputs()
        Dim f = MemberCheckTests1993.OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        f.txtInput_3.Text = "2500"
        f.txtInput_7.Text = "120"
        f.txtInput_8.Text = "40"
        Ui.Pump()
        Dim fname = Ui.FileIn("tk009_member.dat")
        IO.File.Delete(fname)
        Ui.WithFile(f.dlgSave, fname, Sub() f.mnuSave.PerformClick())
        Assert.True(IO.File.Exists(fname))

        f.lstSections.SelectedItem = "UB 254x146x31"
        f.txtInput_3.Text = "1000"
        f.txtInput_7.Text = "0"
        f.txtInput_8.Text = "0"
        Ui.Pump()
        Ui.WithFile(f.dlgOpen, fname, Sub() f.mnuOpen.PerformClick())
        Assert.Equal("UB 203x133x25", CStr(f.lstSections.SelectedItem).Trim())
        Assert.Equal(2500.0, Val(f.txtInput_3.Text))
        Assert.Equal(120.0, Val(f.txtInput_7.Text))
        Assert.Equal(40.0, Val(f.txtInput_8.Text))
        f.Close()
    End Sub
End Class
