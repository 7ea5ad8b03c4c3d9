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

        ''' <summary>A job on a section typed in by the user opens again under its name, with no error.</summary>
        <Fact>
        Public Sub UserSectionJobOpensAgainUnderItsName()
            Dim f = CsaMemberTests.Start()
            Try
                f.cmdUserSection.PerformClick()
                Pump()
                Dim u = Application.OpenForms.OfType(Of CSA_S16_09.frmUserSection)().Single()
                u.cboPreviousSections.Text = "Girder 600x300"
                u.txtIn_1.Text = "600"
                u.txtIn_2.Text = "300"
                u.txtIn_3.Text = "20"
                u.txtIn_4.Text = "12"
                u.cmdFinished_1.PerformClick()
                Pump()
                Dim fname = Ui.FileIn("tk010_user.dat")
                Ui.WithFile(f.dlgSave, fname, Sub() f.mnuSave.PerformClick())

                CsaMemberTests.SelectSection(f, "W10X49")
                Dim opened = Ui.WithFile(f.dlgOpen, fname, Sub() f.mnuOpen.PerformClick())
                Assert.DoesNotContain(opened.Texts, Function(t) t.StartsWith("ERROR"))
                Assert.Equal("Girder 600x300", f.lblsection.Text)
                Assert.Equal(600.0, f.SectionObject.Depth)
                u.Close()
            Finally
                f.Close()
            End Try
        End Sub
    End Class
End Namespace
