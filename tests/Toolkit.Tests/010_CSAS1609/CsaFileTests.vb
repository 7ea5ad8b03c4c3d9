Imports Xunit

Namespace CsaS1609

    ''' <summary>CSA_S16_09's input file, saved and opened through its menus and file dialogs.</summary>
    Public Class CsaFileTests

        <Fact>
        Public Sub SavedInputFileOpensToTheSameInputs()
            Dim f = CsaMemberTests.Start()
            Try
                CsaMemberTests.SelectSection(f, "W8X31")
                CsaMemberTests.Loads(f, "3000", "50", "10")
                Dim fname = Ui.FileIn("tk010_member.dat")
                IO.File.Delete(fname)
                Ui.WithFile(f.dlgSave, fname, Sub() f.mnuSave.PerformClick())
                Assert.True(IO.File.Exists(fname))

                CsaMemberTests.SelectSection(f, "W10X49")
                CsaMemberTests.Loads(f, "6000", "200", "40")
                Ui.WithFile(f.dlgOpen, fname, Sub() f.mnuOpen.PerformClick())
                Assert.Equal("W8X31", f.SectionObject.ID.Trim())
                Assert.Equal(3000.0, Val(f.txtInput_3.Text))
                Assert.Equal(50.0, Val(f.txtInput_7.Text))
                Assert.Equal(10.0, Val(f.txtInput_8.Text))
                Assert.Equal("111.3", f.lbl_Mx_dat.Text)
            Finally
                f.Close()
            End Try
        End Sub
    End Class
End Namespace
