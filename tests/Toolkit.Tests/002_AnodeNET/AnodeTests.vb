Imports Xunit

''' <summary>
''' The anode connection program AnodeNET (frm_struct), driven through its own controls.
''' </summary>
Public Class AnodeTests

    ''' <summary>The main form as the start creates it (its default instance), filled with an anode.</summary>
    Friend Shared Function OpenAnode() As AnodeNET.frm_struct
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ' A new start has no anode yet; an earlier test's anode would recalculate while the form is made.
        AnodeNET.modAnode.a_L = 0
        AnodeNET.modAnode.p_blows = 0
        Dim f = AnodeNET.My.MyProject.Forms.frm_struct
        f.Show()
        Ui.Pump()
        f.txt_a_in_0.Text = "2500"   ' L
        f.txt_a_in_1.Text = "2000"   ' La
        f.txt_a_in_2.Text = "50"     ' D1
        f.txt_a_in_3.Text = "6"      ' t1
        f.txt_a_in_4.Text = "50"     ' D2
        f.txt_a_in_5.Text = "6"      ' t2
        f.txt_a_in_6.Text = "300"    ' h
        f.txt_anode_d.Text = "250"
        f.txt_c_0.Text = "610"
        f.txt_c_1.Text = "20"
        f.txt_accel_0.Text = "50"
        f.txt_accel_1.Text = "10"
        f.txt_accel_4.Text = "0.01"
        f.txt_pile.Text = "2000"
        Ui.Pump()
        Return f
    End Function

    <Fact>
    Public Sub PileDrivingCheck()
        Dim f = OpenAnode()
        f.tabLoading.SelectedIndex = 1
        f.tabLoading.SelectedIndex = 0
        f.txt_pile.Text = "2500"
        Ui.Pump()
        Assert.Equal("", f.lbl_error.Text.Trim())
        Assert.Equal("Pile driving fatigue analysis", f.lbl_results_0.Text)
        ' anode mass = pi/4 (250^2 - 50^2) x 2000 mm3 x 2.75e-6 kg/mm3 = 259.2 kg
        Assert.Equal("259.2 kg", f.lbl_results_1.Text)
        ' 50 g blows at 2000 a pile overload a 50 x 6 core: the damage fails.
        Assert.Equal("X", f.lbl_pass_fail_0.Text)
        Assert.Contains("kleinlogel", AnodeNET.modAnode.gCalcDetails)
        f.txt_a_in_1.Text = "3000"   ' La > L
        Ui.Pump()
        Assert.Equal("anode input error, La > L", f.lbl_error.Text.Trim())
        f.Close()
    End Sub

    <Fact>
    Public Sub StormWaveLoad()
        Dim f = OpenAnode()
        f.tabLoading.SelectedIndex = 1
        f.txt_hydro_0.Text = "12"
        f.txt_hydro_1.Text = "13"
        f.txt_hydro_2.Text = "100"
        f.txt_hydro_3.Text = "80"
        f.txt_hydro_4.Text = "0.7"
        f.txt_hydro_5.Text = "2.0"
        f.txt_hydro_6.Text = "1.0"
        f.txt_hydro_7.Text = "50"
        Ui.Pump()
        Assert.Equal("Storm wave loading", f.lbl_results_0.Text)
        ' deep water wave length g T^2 / 2 pi = 263.9 m; Stokes 5th is a little longer
        Assert.InRange(Val(f.lbl_results_6.Text), 263.0, 275.0)
        Assert.True(Val(f.lbl_results_12.Text) > 0)
        f.txt_hydro_3.Text = "120"   ' anode above the still water level
        Ui.Pump()
        Assert.Equal("Anode above storm SWL", f.lbl_error_L.Text.Trim())
        f.Close()
    End Sub

    <Fact>
    Public Sub FatigueWavesEnteredSavedAndOpenedAgain()
        Dim f = OpenAnode()
        f.tabLoading.SelectedIndex = 2
        f.txt_hydro_8.Text = "100"
        f.txt_hydro_9.Text = "0.7"
        f.txt_hydro_10.Text = "2.0"
        f.txt_hydro_11.Text = "80"
        f.txt_hydro_12.Text = "50"
        f.grid_fatigue.Rows.Add("2", "6", "1000000")
        f.grid_fatigue.Rows.Add("5", "9", "10000")
        f.cmd_fat_wave_enter.PerformClick()
        Ui.Pump()
        Assert.Equal("", f.lbl_error_L.Text.Trim())
        Assert.Contains("atigue", f.lbl_results_0.Text)
        Dim result = f.lbl_results_12.Text

        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "anode_waves_test.dat")
        AnodeNET.modAnode.loads_save(file)
        Assert.Contains("5   9   10000", IO.File.ReadAllText(file))
        f.cmd_clear_fatigue.PerformClick()
        AnodeNET.modAnode.loads_restore(file)
        Ui.Pump()
        Assert.Equal(5.0, Val(f.grid_fatigue.Rows(1).Cells(0).Value))
        Assert.Equal(10000.0, Val(CStr(f.grid_fatigue.Rows(1).Cells(2).Value).Replace(",", "")))
        IO.File.Delete(file)
        f.Close()
    End Sub

    <Fact>
    Public Sub FatigueWavesOpenedFromFileThenAnodeChanged()
        Dim f = OpenAnode()
        f.tabLoading.SelectedIndex = 2
        f.txt_hydro_8.Text = "100"
        f.txt_hydro_9.Text = "0.7"
        f.txt_hydro_10.Text = "2.0"
        f.txt_hydro_11.Text = "80"
        f.txt_hydro_12.Text = "50"
        Ui.Pump()
        Dim file = Ui.FileIn("anode_three_waves.dat")
        IO.File.WriteAllText(file, "* Comment.  program Anode, fatigue wave data" & vbCrLf &
                             "* Height (m), T (sec), occurrances......." & vbCrLf &
                             "2   6   1000000" & vbCrLf & "5   9   10000" & vbCrLf & "8   11   100" & vbCrLf)
        Ui.WithFile(f.dlgOpen, file, Sub() f.cmd_load_restore.PerformClick())
        Ui.Pump()
        Assert.Equal(3, f.grid_fatigue.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        ' Every fatigue wave stands in the one fatigue water depth (100 m), the third one too.
        f.txt_a_in_6.Text = "250"
        Ui.Pump()
        Assert.Equal("", f.lbl_error_L.Text.Trim())
        Assert.Equal("Fatigue wave loading", f.lbl_results_0.Text)
        Assert.Equal(3, f.lst_results.Items.Count)
        ' Stress range of the core (third column): the 8 m wave loads the anode more than the 5 m one.
        Dim sb = Function(row As Integer) Val(CStr(f.lst_results.Items(row)).Split(ControlChars.Tab)(2))
        Assert.True(sb(2) > sb(1) AndAlso sb(1) > 0)
        IO.File.Delete(file)
        f.Close()
    End Sub

    <Fact>
    Public Sub AnodeDataSavedAndOpenedAgain()
        Dim f = OpenAnode()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "anode_test.dat")
        AnodeNET.modAnode.anode_save(file)
        f.txt_a_in_0.Text = "1000"
        f.txt_a_in_6.Text = "150"
        AnodeNET.modAnode.anode_restore(file)
        Ui.Pump()
        Assert.Equal("2500", f.txt_a_in_0.Text.Trim())
        Assert.Equal("300", f.txt_a_in_6.Text.Trim())
        Assert.Equal("259.2 kg", f.lbl_results_1.Text)
        IO.File.Delete(file)
        f.Close()
    End Sub

    <Fact>
    Public Sub DetailsEditorCalculatorAndAbout()
        Dim f = OpenAnode()
        f.cmdViewCalcDetails.PerformClick()
        Ui.Pump()
        Dim d = Application.OpenForms.OfType(Of AnodeNET.frmCodeData)().Last()
        Assert.Contains("anode mass in air kg = 259", d.txtData.Text)
        d.Close()
        f.mnuFileEdit.PerformClick()
        Ui.Pump()
        Assert.Equal("Text editor", Application.OpenForms.OfType(Of AnodeNET.frmViewResults_rchtxt)().Single().Text)
        Dim calc = Ui.Dismissing(Sub() f.mnu_calc.PerformClick())
        Assert.Contains(calc.Texts, Function(t) t.Contains("CALC.EXE"))
        Dim about = Ui.Dismissing(Sub() f.mnuHelpAbout.PerformClick())
        Assert.NotEmpty(about.Texts)
        For Each o In Application.OpenForms.Cast(Of Form)().ToList()
            o.Close()
        Next
    End Sub
End Class
