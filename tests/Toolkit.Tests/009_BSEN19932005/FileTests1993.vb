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

    ''' <summary>
    ''' A job on a section typed in by the user opens again to that section and both shears, and
    ''' still does once saved again; a library job opened while the user section is in use brings
    ''' back its own section, though the list still shows it.
    ''' </summary>
    <Fact>
    Public Sub UserSectionJobOpensToItsSectionAndShears()
        Dim f = MemberCheckTests1993.OpenMain()
        f.lstSections.SelectedItem = "UB 254x146x31"
        Ui.Pump()
        Dim libFile = Ui.FileIn("tk009_library.dat")
        Ui.WithFile(f.dlgSave, libFile, Sub() f.mnuSave.PerformClick())
        f.cmdUserSection.PerformClick()
        Ui.Pump()
        Dim u = Application.OpenForms.OfType(Of BS_EN_1993_2005.frmUserSection)().Single()
        u.cboPreviousSections.Text = "Girder 600x300"
        u.txtIn_1.Text = "600"
        u.txtIn_2.Text = "300"
        u.txtIn_3.Text = "20"
        u.txtIn_4.Text = "12"
        u.cmdFinished_1.PerformClick()
        f.txtInput_10.Text = "20"
        f.txtShearVy.Text = "35"
        Ui.Pump()
        Dim userFile = Ui.FileIn("tk009_user.dat")
        Ui.WithFile(f.dlgSave, userFile, Sub() f.mnuSave.PerformClick())

        Ui.WithFile(f.dlgOpen, libFile, Sub() f.mnuOpen.PerformClick())
        Assert.Equal("UB 254x146x31", f.SectionObject.ID.Trim())
        Dim reopened = Ui.WithFile(f.dlgOpen, userFile, Sub() f.mnuOpen.PerformClick())
        Assert.DoesNotContain(reopened.Texts, Function(t) t.StartsWith("ERROR"))
        Assert.Equal("Girder 600x300", f.SectionObject.UserDescription)
        Assert.Equal(600.0, f.SectionObject.Depth)
        Assert.Equal(20.0, Val(f.txtInput_10.Text))
        Assert.Equal(35.0, Val(f.txtShearVy.Text))

        Ui.WithFile(f.dlgSave, userFile, Sub() f.mnuSave.PerformClick())
        Ui.WithFile(f.dlgOpen, libFile, Sub() f.mnuOpen.PerformClick())
        Ui.WithFile(f.dlgOpen, userFile, Sub() f.mnuOpen.PerformClick())
        Assert.Equal("Girder 600x300", f.SectionObject.UserDescription)
        u.Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' The continuous beam, two 6 m spans under 10 kN/m, saved and opened again in a new beam form
    ''' through its File menu: both spans' loads come back, so the moments stay -wL²/8 = -45.00
    ''' over the middle support and 9wL²/128 = 25.31 in the spans.
    ''' </summary>
    <Fact>
    Public Sub ContinuousBeamReopensWithEverySpansLoads()
        Dim f = MemberCheckTests1993.OpenMain()
        f.cmdContinuousBeam.PerformClick()
        Dim b = Application.OpenForms.OfType(Of BS_EN_1993_2005.frmSpanAnalysis)().Last()
        b.cboSpans.SelectedIndex = 1
        b.txtSpanL1.Text = "6"
        b.txtSpanL2.Text = "6"
        b.cboSections.SelectedIndex = 3
        b.chkSectionAll.Checked = True
        b.cmdApplySections.PerformClick()
        For Each spanTab In {0, 1}
            b.tabSpanLoads.SelectedIndex = spanTab
            ToolFormsTests19902.ClickPicture(b.picUDL)
            b.txt_load_w_0.Text = "10"
            b.txt_dist_l_0.Text = "0"
            b.txt_dist_l_1.Text = "6"
            b.cmdAddLoad.PerformClick()
        Next
        Ui.Dismissing(Sub() b.cmdRunAnalysis.PerformClick())
        Assert.Equal("-ve M = -45.00", b.lblMaxM1.Text)
        Assert.Equal("+ve M = 25.31", b.lblMaxM2.Text)
        Dim fname = Ui.FileIn("tk009_beam.dat")
        Ui.WithFile(b.dlgSave, fname, Sub() b.mnuFileSave.PerformClick())
        b.Close()

        f.cmdContinuousBeam.PerformClick()
        b = Application.OpenForms.OfType(Of BS_EN_1993_2005.frmSpanAnalysis)().Last()
        Ui.WithFile(b.dlgOpen, fname, Sub() b.mnuFileOpen.PerformClick())
        Ui.Dismissing(Sub() b.cmdRunAnalysis.PerformClick())
        Assert.Equal("-ve M = -45.00", b.lblMaxM1.Text)
        Assert.Equal("+ve M = 25.31", b.lblMaxM2.Text)
        b.Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' Torsion jobs saved with a grade and with Fy typed in as 300, opened in a fresh torsion screen:
    ''' the typed Fy comes back, and the grade job opened after it takes its grade's Fy again.
    ''' </summary>
    <Fact>
    Public Sub TorsionJobKeepsItsTypedFy()
        Dim f = MemberCheckTests1993.OpenMain()
        f.mnuTorsionToSCIP385.PerformClick()
        Ui.Pump()
        Dim t = Application.OpenForms.OfType(Of BS_EN_1993_2005.frmTorsionDev)().Last()
        t.cboSections.SelectedIndex = 3
        t.lstSteelGrade.SelectedIndex = 0
        Ui.Pump()
        Dim gradeFy = t.lbl_Fy.Text
        Dim gradeFile = Ui.FileIn("tk009_torsion_grade.dat")
        Ui.WithFile(t.dlgSave, gradeFile, Sub() t.mnuSave.PerformClick())
        t.txt_Fy.Text = "300"
        Ui.Pump()
        Dim userFile = Ui.FileIn("tk009_torsion_fy.dat")
        Ui.WithFile(t.dlgSave, userFile, Sub() t.mnuSave.PerformClick())
        t.Close()

        f.mnuTorsionToSCIP385.PerformClick()
        Ui.Pump()
        t = Application.OpenForms.OfType(Of BS_EN_1993_2005.frmTorsionDev)().Last()
        Ui.WithFile(t.dlgOpen, userFile, Sub() t.mnuOpen.PerformClick())
        Assert.Equal(300.0, Val(t.txt_Fy.Text))
        Assert.Equal(300.0, Val(t.lbl_Fy.Text))
        Ui.WithFile(t.dlgOpen, gradeFile, Sub() t.mnuOpen.PerformClick())
        Assert.Equal(gradeFy, t.lbl_Fy.Text)
        Assert.Equal("", t.txt_Fy.Text)
        t.Close()
        f.Close()
    End Sub
End Class
