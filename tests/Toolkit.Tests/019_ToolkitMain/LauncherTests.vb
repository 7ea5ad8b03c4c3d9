Imports Xunit

''' <summary>The launcher ToolkitMain.exe: start behind the licence check, launch buttons, menus.</summary>
Public Class LauncherTests

    ''' <summary>The form the start shows (the default instance: the licence step writes to it);
    ''' the tools are opened from it and read the registered user from it.</summary>
    Friend Shared Function StartLauncher() As ToolkitMain.frmOmniMain
        Dim f = ToolkitMain.My.MyProject.Forms.frmOmniMain
        Ui.Dismissing(Sub()
                          f.Show()
                          Ui.Pump()
                      End Sub)
        Return f
    End Function

    Private Shared Function ProcessesRunning(exe As String) As List(Of Integer)
        Dim found As New List(Of Integer)
        For Each d In IO.Directory.GetDirectories("/proc")
            Dim pid As Integer
            If Not Integer.TryParse(IO.Path.GetFileName(d), pid) Then Continue For
            Try
                If IO.File.ReadAllText(IO.Path.Combine(d, "cmdline")).Contains(exe) Then found.Add(pid)
            Catch
            End Try
        Next
        Return found
    End Function

    <Fact>
    Public Sub StartsOnTheTrialLicenceAndNamesTheDaysLeft()
        Dim f = StartLauncher()
        Assert.Contains("(.NET) : ", f.Text)
        Assert.Matches("Licence expires in \d+ days", f.Text)
        Assert.False(String.IsNullOrEmpty(f.RegisteredUser))
        f.Close()
    End Sub

    <Fact>
    Public Sub LaunchButtonStartsTheProgramOrSaysItIsNotAvailable()
        Dim f = StartLauncher()
        Dim before = ProcessesRunning("DNV_C205_VIV.exe")
        Dim launch = Ui.Dismissing(Sub() f.cmdAOptions_6.PerformClick())
        Assert.Empty(launch.Texts)
        Dim started As New List(Of Integer)
        For i = 1 To 50
            started = ProcessesRunning("DNV_C205_VIV.exe").Except(before).ToList()
            If started.Count > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        For Each pid In started
            Process.GetProcessById(pid).Kill()
        Next
        Assert.NotEmpty(started)

        ' SpanAnalysis.exe is not in this version of the toolkit
        Dim shown = Ui.Dismissing(Sub() f.cmdAOptions_7.PerformClick())
        Assert.Contains(shown.Texts, Function(t) t.Contains("Option is not available with this version"))
        f.Close()
    End Sub

    <Fact>
    Public Sub CheckForUpdatesNowReportsTheFailedConnection()
        Dim f = StartLauncher()
        For Each m In Application.OpenForms.OfType(Of ToolkitMain.frmMessageBox)().ToList()
            m.Close()
        Next
        Dim asked = Ui.Dismissing(Sub() f.mnuCheckUpdatesNow.PerformClick())
        Ui.Pump()
        ' Offline, the local versions are listed: every program shipped is found by its exe name.
        Assert.Contains("Torrezas  (TorreZa.exe)  ", ToolkitMain.My.MyProject.Forms.frmGetFileInformation.txtOutput.Text)
        Assert.DoesNotContain(asked.Texts, Function(t) t.Contains("Torrezas"))
        Dim msg = Application.OpenForms.OfType(Of ToolkitMain.frmMessageBox)().FirstOrDefault()
        Assert.NotNull(msg)
        Assert.Contains("not been possible", msg.lblMessage1.Text)
        msg.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub DisclaimerAndDirectoriesMenu()
        Dim f = StartLauncher()
        Dim shown = Ui.Dismissing(Sub() f.mnuLegalDisclaimer.PerformClick())
        Assert.Contains(shown.Texts, Function(t) t.Contains("DISCLAIMER"))
        Dim wasVisible = f.mnuDirectories.Available
        f.GetType().GetMethod("frmOmniMain_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
        Assert.NotEqual(wasVisible, f.mnuDirectories.Available)
        f.Close()
    End Sub
End Class
