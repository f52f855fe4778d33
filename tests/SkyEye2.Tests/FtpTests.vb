Imports SkyEye_2

Public Class FtpTests
    Implements IDisposable

    Private ReadOnly servers As New Servers
    Private ReadOnly host As String = Ui.Scratch("host")

    Public Sub Dispose() Implements IDisposable.Dispose
        servers.Dispose()
    End Sub

    ''' <summary>Starts the program and connects it, through Program Settings, to the FTP host.</summary>
    Private Function Connect(ByVal password As String, Optional ByVal configure As Action = Nothing) As Form1
        Dim hostName As String = servers.Ftp(host)
        Dim main As Form1 = SkyEye.Start(configure:=configure)
        Ui.Run(Sub()
                   main.ToolStripMenuItemProgramSettings.PerformClick()
                   Dim settings As Form8 = SkyEye.Forms().Form8
                   settings.HostnameTextBox.Text = hostName
                   settings.UsernameTextBox.Text = Servers.User
                   settings.PasswordTextBox.Text = password
                   settings.ButtonConnect_To_Web.PerformClick()
               End Sub)
        Return main
    End Function

    Private Shared Function Browser() As Form2
        Return Ui.Get(Function() SkyEye.Forms().Form2)
    End Function

    ''' <summary>The browser's list once it has been (re)read: each name with its icon's index.</summary>
    Private Shared Function Listing() As String()
        Dim shown As String() = Nothing
        Assert.True(Ui.WaitFor(Function()
                                   If Browser().Timer_gif.Enabled Or Browser().ListView1.Items.Count = 0 Then Return False
                                   shown = Browser().ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text.Trim() & ":" & i.ImageIndex).ToArray()
                                   Return True
                               End Function))
        Return shown
    End Function

    Private Shared Sub SelectItem(ByVal name As String)
        Ui.Run(Sub() Browser().ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text.Trim() = name).Selected = True)
    End Sub

    Private Shared Sub OpenAlpha()
        SelectItem("alpha")
        Ui.Run(Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Browser().ListView1, {EventArgs.Empty}))
    End Sub

    Private Sub OnHost(ByVal ParamArray names() As String)
        For Each name As String In names
            If name.EndsWith("/") Then Directory.CreateDirectory(IO.Path.Combine(host, name)) Else File.WriteAllText(IO.Path.Combine(host, name), name)
        Next
    End Sub

    <Fact>
    Public Sub ConnectListsTheHostAndDisconnects()
        OnHost("notes.txt", "sky.jpg", "zeta/", "clip.mp4", "alpha/")
        Dim main As Form1 = Connect(Servers.Secret)
        Assert.Equal({"Connected", "Connected"}, Ui.Get(Function() {main.WebserverResponseLabel.Text, SkyEye.Forms().Form8.WebserverResponseLabel.Text}))
        Assert.True(Ui.Get(Function() Browser().Visible))
        Dim shown As String() = Listing()
        Assert.Equal({"alpha:0", "zeta:0"}, shown.Take(2).OrderBy(Function(s) s).ToArray())
        Assert.Equal({"clip.mp4:4", "notes.txt:1", "sky.jpg:2"}, shown.Skip(2).OrderBy(Function(s) s).ToArray())
        Ui.Run(Sub() SkyEye.Forms().Form8.ButtonConnect_To_Web.PerformClick())
        Assert.Equal({"Connect", "Not Connected", "False"}, Ui.Get(Function() {SkyEye.Forms().Form8.ButtonConnect_To_Web.Text, main.WebserverResponseLabel.Text, Browser().HostConnected.ToString}))
    End Sub

    <Fact>
    Public Sub AWrongPasswordSaysCheckCredentials()
        Dim main As Form1 = Connect("wrong")
        Assert.Equal({"Not Connected", "Check Credentials", "False"}, Ui.Get(Function() {main.WebserverResponseLabel.Text, SkyEye.Forms().Form8.WebserverResponseLabel.Text, Browser().HostConnected.ToString}))
    End Sub

    <Fact>
    Public Sub TheBrowserOpensGoesBackAndUpMakesAndDeletesFoldersAndSelectsAName()
        OnHost("alpha/", "alpha/deep/", "alpha/inner.jpg", "sky.jpg", "gone.txt")
        Connect(Servers.Secret)
        Listing()
        OpenAlpha()
        Assert.Equal({"deep:0", "inner.jpg:2"}, Listing())
        Assert.EndsWith("/alpha", Ui.Get(Function() Browser().Text))
        Ui.Run(Sub() Browser().BackButton.PerformClick())
        Assert.Equal(3, Listing().Length)
        OpenAlpha()
        Assert.Equal(2, Listing().Length)
        Ui.Run(Sub() Browser().UpFolderMenuItem.PerformClick())
        Assert.Equal(3, Listing().Length)

        Ui.Run(Sub()
                   Browser().NewFolderMenuItem.PerformClick()
                   SkyEye.Forms().Form3.Newfoldernametextbox.Text = "made"
                   SkyEye.Forms().Form3.SaveFolderNameButton.PerformClick()
               End Sub)
        Assert.True(Directory.Exists(IO.Path.Combine(host, "made")))
        Assert.Contains("made:0", Listing())
        Ui.Run(Sub() Browser().RefreshMenuItem.PerformClick())
        Assert.Contains("made:0", Listing())

        SelectItem("gone.txt")
        Assert.Equal({"Are you sure you want to delete 'gone.txt' ?"}, Ui.Answering(Sub() Browser().DeleteMenuItem.PerformClick(), DialogResult.OK))
        Assert.False(File.Exists(IO.Path.Combine(host, "gone.txt")))
        Listing()
        SelectItem("made")
        Assert.Equal({"Are you sure you want to delete the folder 'made' ?"}, Ui.Answering(Sub() Browser().DeleteMenuItem.PerformClick(), DialogResult.OK))
        Assert.False(Directory.Exists(IO.Path.Combine(host, "made")))

        Listing()
        SelectItem("sky.jpg")
        Assert.Equal("sky", Ui.Get(Function() Browser().Selected_TextBox.Text))
        Ui.Run(Sub() Browser().SelectButton.PerformClick())
        Dim hostName As String = Ui.Get(Function() SkyEye.Forms().Form8.HostnameTextBox.Text)
        Assert.Equal("ftp://" & hostName & "/sky.jpg", Ui.Get(Function() SkyEye.Forms().Form8.ServerPathTextBox.Text))
    End Sub
End Class
