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

    ''' <summary>Serves folder and starts the program connected to it through Program Settings.</summary>
    Friend Function Connect(ByVal folder As String, ByVal password As String, Optional ByVal configure As Action = Nothing) As SkyEye_2.Form1
        Dim hostName As String = Ftp(folder)
        Dim main As SkyEye_2.Form1 = SkyEye.Start(configure:=configure)
        Ui.Run(Sub()
                   main.ToolStripMenuItemProgramSettings.PerformClick()
                   Dim settings As SkyEye_2.Form8 = SkyEye.Forms().Form8
                   settings.HostnameTextBox.Text = hostName
                   settings.UsernameTextBox.Text = User
                   settings.PasswordTextBox.Text = password
                   settings.ButtonConnect_To_Web.PerformClick()
               End Sub)
        Return main
    End Function

    Friend Sub Geolocation()
        Start("mono", """" & Ui.RepoPath("stubs", "GeolocationStandIn", "bin", "Debug", "net48", "GeolocationStandIn.exe") & """ " & GeolocationPort, GeolocationPort)
    End Sub

    Private Sub Start(ByVal program As String, ByVal arguments As String, ByVal port As Integer)
        ' Its log is read as it comes, so that a full pipe never stops it, and kept beside the run's HOME.
        Dim server As Process = Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardError = True, .WorkingDirectory = Path.GetTempPath()})
        Dim log As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "server-" & port & ".log")
        AddHandler server.ErrorDataReceived, Sub(sender, e) If e.Data IsNot Nothing Then SyncLock running : File.AppendAllText(log, e.Data & vbLf) : End SyncLock
        server.BeginErrorReadLine()
        running.Add(server)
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

    Private Shared ReadOnly usedPorts As New HashSet(Of Integer)

    ''' <summary>A free port not used before in this run: the program keeps connections to a host
    ''' and port open, as one process does, and those of an earlier server are gone.</summary>
    Private Shared Function FreePort() As Integer
        Do
            Dim probe As New TcpListener(Net.IPAddress.Loopback, 0)
            probe.Start()
            FreePort = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
            probe.Stop()
        Loop Until usedPorts.Add(FreePort)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each server As Process In running
            If Not server.HasExited Then server.Kill()
            server.WaitForExit()
        Next
        running.Clear()
    End Sub
End Class

''' <summary>Tests that start servers, a scratch folder for an FTP host, and stop them after each test.</summary>
Public MustInherit Class WithServers
    Implements IDisposable

    Friend ReadOnly servers As New Servers
    Friend ReadOnly host As String = Ui.Scratch("host")

    Public Sub Dispose() Implements IDisposable.Dispose
        servers.Dispose()
    End Sub
End Class
