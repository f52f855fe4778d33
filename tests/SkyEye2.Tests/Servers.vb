Imports System.Net.Sockets

''' <summary>
''' The servers the program reaches: Debian's pyftpdlib serving a scratch folder on 127.0.0.1, and
''' the geolocation stand-in on the port that tests/run names as the HTTP proxy.
''' </summary>
Friend Class Servers
    Implements IDisposable

    Friend Const User As String = "sky", Secret As String = "eye2"
    Friend Const GeolocationPort As Integer = 18089
    Private ReadOnly running As New List(Of Process)

    ''' <summary>Serves folder over FTP, with a user and password; returns the host name to give the program.</summary>
    Friend Function Ftp(ByVal folder As String) As String
        Dim port As Integer = FreePort()
        Start("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & port & " -u " & User & " -P " & Secret & " -w -d """ & folder & """", port)
        Return "127.0.0.1:" & port
    End Function

    Friend Sub Geolocation()
        Start("mono", """" & Ui.RepoPath("stubs", "GeolocationStandIn", "bin", "Debug", "net48", "GeolocationStandIn.exe") & """ " & GeolocationPort, GeolocationPort)
    End Sub

    Private Sub Start(ByVal program As String, ByVal arguments As String, ByVal port As Integer)
        running.Add(Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardError = True}))
        Assert.True(Ui.WaitFor(Function()
                                   Try
                                       Using client As New TcpClient("127.0.0.1", port)
                                           Return True
                                       End Using
                                   Catch ex As SocketException
                                       Return False
                                   End Try
                               End Function), program & " did not start")
    End Sub

    Private Shared Function FreePort() As Integer
        Dim probe As New TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each server As Process In running
            If Not server.HasExited Then server.Kill()
            server.WaitForExit()
        Next
        running.Clear()
    End Sub
End Class
