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
    Friend Shared Function StartServer(ByRef port As Integer) As Process
        port = FreePort()
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(Ui.BinDir, "LicenceServer.exe") & """ " & port) With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        p.StandardOutput.ReadLine()
        Return p
    End Function

    <Fact>
    Public Sub RegisterIsRefused()
        Dim port As Integer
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
End Class
