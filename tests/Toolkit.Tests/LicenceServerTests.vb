Imports System.Net
Imports System.Net.Sockets
Imports Xunit

''' <summary>The licence client against the stand-in licence server, which always refuses.</summary>
Public Class LicenceServerTests
    Private Shared Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return port
    End Function

    ''' <summary>Starts the stand-in server on a free port of this machine and waits until it listens.</summary>
    Private Shared Function StartServer(port As Integer) As Process
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(Ui.BinDir, "LicenceServer.exe") & """ " & port) With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        p.StandardOutput.ReadLine()
        Return p
    End Function

    <Fact>
    Public Sub RegisterIsRefused()
        Dim port = FreePort()
        Using server = StartServer(port)
            Try
                Dim client As New SecureOnCloudClient.SOCClient("127.0.0.1", port, 1000)
                Assert.False(client.Register())
                Assert.Equal(0, client.DaysRemaining)
            Finally
                server.Kill()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' A program started in a folder whose LicenceData.txt points at the licence server is refused
    ''' by SecurityCheck, and told when the server cannot be reached.
    ''' </summary>
    <Fact>
    Public Sub SecurityCheckWithLicenceDataIsRefused()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "licencedata_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim saved = Environment.CurrentDirectory
        Environment.CurrentDirectory = folder
        Try
            Dim port = FreePort()
            IO.File.WriteAllText(IO.Path.Combine(folder, "LicenceData.txt"), "127.0.0.1" & vbCrLf & port & vbCrLf & "1000" & vbCrLf)
            Dim ok As Boolean = True
            Using server = StartServer(port)
                Try
                    Dim shown = Ui.Dismissing(Sub() Blast_analysis.modSecurityCheck.SecurityCheck(ok))
                    Assert.False(ok)
                    Assert.Contains(shown.Texts, Function(t) t.Contains("Activation unsuccessful"))
                Finally
                    server.Kill()
                    server.WaitForExit()
                End Try
            End Using
            ok = True
            Dim unreachable = Ui.Dismissing(Sub() Blast_analysis.modSecurityCheck.SecurityCheck(ok))
            Assert.False(ok)
            Assert.Contains(unreachable.Texts, Function(t) t.Contains("Failed To connect"))
        Finally
            Environment.CurrentDirectory = saved
            IO.Directory.Delete(folder, True)
        End Try
    End Sub
End Class
