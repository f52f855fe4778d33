Imports SkyEye_2

''' <summary>
''' Runs the remote-file browser (Form2) and the connection labels against the inherited host
''' folder. Each test first lays out that folder's contents with OnHost and then connects with
''' Servers.Secret or a wrong password.
''' </summary>
Public Class FtpTests
    Inherits WithServers

    ''' <summary>
    ''' The configure action, when given, is passed to servers.Connect unchanged, together with the
    ''' inherited host.
    ''' </summary>
    Private Function Connect(ByVal password As String, Optional ByVal configure As Action = Nothing) As Form1
        Return servers.Connect(host, password, configure)
    End Function

    ''' <summary>
    ''' Form2 is looked up again through SkyEye.Forms() on each call rather than kept in a field, so
    ''' callers get whatever instance the application holds at that moment.
    ''' </summary>
    Private Shared Function Browser() As Form2
        Return Ui.Get(Function() SkyEye.Forms().Form2)
    End Function

    ''' <summary>The browser's list once it has been (re)read: each name with its icon's index.</summary>
    Private Shared Function Listing() As String()
        ' Assigned inside the wait callback, so it holds the snapshot taken at the moment the wait
        ' succeeded.
        Dim shown As String() = Nothing
        Assert.True(Ui.WaitFor(Function()
                                   ' An enabled Timer_gif counts as a read still in progress. An
                                   ' empty list also counts as not ready, so a folder with no
                                   ' entries would make this wait, and then the Assert.True, fail.
                                   If Browser().Timer_gif.Enabled Or Browser().ListView1.Items.Count = 0 Then Return False
                                   ' Each entry becomes its trimmed text, a colon and its icon
                                   ' index; for example, a file shown as "sky.jpg" with icon 2
                                   ' gives "sky.jpg:2".
                                   shown = Browser().ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text.Trim() & ":" & i.ImageIndex).ToArray()
                                   Return True
                               End Function))
        Return shown
    End Function

    Private Shared Sub SelectItem(ByVal name As String)
        ' First throws if no item's trimmed text equals name. Other items' selection is left as it
        ' was.
        Ui.Run(Sub() Browser().ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text.Trim() = name).Selected = True)
    End Sub

    Private Shared Sub OpenAlpha()
        SelectItem("alpha")
        ' OnDoubleClick is protected on Control, so reflection is used to raise the list's
        ' DoubleClick event on the UI thread. The event fires while alpha is the selected item,
        ' just as when a user double-clicks it.
        Ui.Run(Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Browser().ListView1, {EventArgs.Empty}))
    End Sub

    Private Sub OnHost(ByVal ParamArray names() As String)
        For Each name As String In names
            ' A trailing "/" marks a folder. A file's content is its own relative name, so
            ' "notes.txt" holds the text "notes.txt". WriteAllText needs the parent folder to
            ' exist, so a name like "alpha/inner.jpg" must come after "alpha/" in the list.
            If name.EndsWith("/") Then Directory.CreateDirectory(IO.Path.Combine(host, name)) Else File.WriteAllText(IO.Path.Combine(host, name), name)
        Next
    End Sub

    <Fact>
    Public Sub ConnectListsTheHostAndDisconnects()
        OnHost("notes.txt", "sky.jpg", "zeta/", "clip.mp4", "alpha/")
        Dim main As Form1 = Connect(Servers.Secret)
        ' Both the main form's label and the settings form's (Form8) label must report the
        ' connection.
        Assert.Equal({"Connected", "Connected"}, Ui.Get(Function() {main.WebserverResponseLabel.Text, SkyEye.Forms().Form8.WebserverResponseLabel.Text}))
        Assert.True(Ui.Get(Function() Browser().Visible))
        Dim shown As String() = Listing()
        ' The first two entries must be the folders, with icon 0. Sorting them before comparing
        ' means only their grouping ahead of the files is checked, not their order within the
        ' group.
        Assert.Equal({"alpha:0", "zeta:0"}, shown.Take(2).OrderBy(Function(s) s).ToArray())
        ' Files get an icon by type: txt 1, jpg 2, mp4 4.
        Assert.Equal({"clip.mp4:4", "notes.txt:1", "sky.jpg:2"}, shown.Skip(2).OrderBy(Function(s) s).ToArray())
        ' Clicking the connect button while connected disconnects. The button then reads "Connect"
        ' again, and the browser's HostConnected flag turns False.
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
        ' The top level holds three entries (alpha, sky.jpg, gone.txt) and alpha holds two (deep,
        ' inner.jpg). The lengths 3 and 2 checked below come from this layout.
        OnHost("alpha/", "alpha/deep/", "alpha/inner.jpg", "sky.jpg", "gone.txt")
        Connect(Servers.Secret)
        ' Waits for the first listing, so the double-click acts on a loaded list.
        Listing()
        OpenAlpha()
        ' Inside alpha the order is exact: the folder comes before the file.
        Assert.Equal({"deep:0", "inner.jpg:2"}, Listing())
        Assert.EndsWith("/alpha", Ui.Get(Function() Browser().Text))
        Ui.Run(Sub() Browser().BackButton.PerformClick())
        Assert.Equal(3, Listing().Length)
        OpenAlpha()
        Assert.Equal(2, Listing().Length)
        Ui.Run(Sub() Browser().UpFolderMenuItem.PerformClick())
        Assert.Equal(3, Listing().Length)

        ' The new folder is named through the Form3 dialog opened by the menu item.
        Ui.Run(Sub()
                   Browser().NewFolderMenuItem.PerformClick()
                   SkyEye.Forms().Form3.Newfoldernametextbox.Text = "made"
                   SkyEye.Forms().Form3.SaveFolderNameButton.PerformClick()
               End Sub)
        Assert.True(Directory.Exists(IO.Path.Combine(host, "made")))
        Assert.Contains("made:0", Listing())
        ' After a refresh the new folder must still be listed, so it is read from the host and not
        ' only added locally.
        Ui.Run(Sub() Browser().RefreshMenuItem.PerformClick())
        Assert.Contains("made:0", Listing())

        SelectItem("gone.txt")
        Assert.Equal({"Are you sure you want to delete 'gone.txt' ?"}, Ui.Answering(Sub() Browser().DeleteMenuItem.PerformClick(), DialogResult.OK))
        Assert.False(File.Exists(IO.Path.Combine(host, "gone.txt")))
        ' Waits for the list to be re-read after the delete, so "made" is selected in the new
        ' list.
        Listing()
        SelectItem("made")
        Assert.Equal({"Are you sure you want to delete the folder 'made' ?"}, Ui.Answering(Sub() Browser().DeleteMenuItem.PerformClick(), DialogResult.OK))
        Assert.False(Directory.Exists(IO.Path.Combine(host, "made")))

        Listing()
        SelectItem("sky.jpg")
        ' Selecting a file shows its name without the extension.
        Assert.Equal("sky", Ui.Get(Function() Browser().Selected_TextBox.Text))
        Ui.Run(Sub() Browser().SelectButton.PerformClick())
        Dim hostName As String = Ui.Get(Function() SkyEye.Forms().Form8.HostnameTextBox.Text)
        ' Select writes a full ftp URL built from Form8's host name and the chosen file.
        Assert.Equal("ftp://" & hostName & "/sky.jpg", Ui.Get(Function() SkyEye.Forms().Form8.ServerPathTextBox.Text))
    End Sub
End Class

''' <summary>
''' Checks uploads to the host: finished frames, placeholders while paused, and refused uploads.
''' </summary>
Public Class UploadTests
    Inherits WithServers

    ''' <summary>Connects with upload on, the host path named "sky", and the plain camera running a sequence.</summary>
    Private Function StartUploading(Optional ByVal configure As Action = Nothing) As Form1
        SkyEye.Frames(120)
        ' These settings are applied before the caller's configure runs, so a test can override
        ' any of them.
        Dim main As Form1 = servers.Connect(host, Servers.Secret, Sub()
                                                                      SkyEye_2.My.Settings.uploadOn_ = True
                                                                      SkyEye_2.My.Settings.ul_filename = "sky"
                                                                      SkyEye_2.My.Settings.interval_value = 1
                                                                      If configure IsNot Nothing Then configure()
                                                                  End Sub)
        SkyEye.Connect(main, 1)
        Return main
    End Function

    <Fact>
    Public Sub EachFinishedFrameGoesToTheSelectedPath()
        Dim main As Form1 = StartUploading()
        Dim sky As String = IO.Path.Combine(host, "sky.jpg")
        Ui.Run(Sub() main.Button_StartSequence.PerformClick())
        ' The progress bar reaching 100 marks a finished frame. The second wait then needs the
        ' upload on the host and the bar reset to 0.
        Assert.True(Ui.WaitFor(Function() main.MovieProgressBar.Value = 100, 30))
        Assert.True(Ui.WaitFor(Function() File.Exists(sky) AndAlso main.MovieProgressBar.Value = 0))
        Ui.Run(Sub() main.btnStop.PerformClick())
        Assert.Equal({"Connected", "Connected"}, Ui.Get(Function() {main.WebserverResponseLabel.Text, SkyEye.Forms().Form2.ServerResponseLabel.Text}))
        Dim uploaded As Byte() = File.ReadAllBytes(sky)
        ' The uploaded file must be a byte-for-byte copy of one of today's saved frames.
        Assert.Contains(Directory.GetFiles(SkyEye.DayFolder(), "*.jpg"), Function(f) File.ReadAllBytes(f).SequenceEqual(uploaded))
    End Sub

    <Fact>
    Public Sub APausedSequenceUploadsTheUsersPlaceholderOrTheLogo()
        Dim mine As String = IO.Path.Combine(Ui.Scratch("mine"), "mine.png")
        Using image As New Bitmap(40, 30), g As Graphics = Graphics.FromImage(image)
            g.Clear(Color.Orange)
            image.Save(mine, Imaging.ImageFormat.Png)
        End Using
        Dim main As Form1 = StartUploading(Sub()
                                               ' With night-only on, sunrise an hour ago and sunset
                                               ' in two hours, it is daytime now, so starting the
                                               ' sequence pauses it.
                                               SkyEye_2.My.Settings.rBtnNighttime = True
                                               SkyEye_2.My.Settings.rbtndaynight_ = False
                                               SkyEye_2.My.Settings.placeholder = mine
                                           End Sub)
        Form8.sunRise = Now.AddHours(-1)
        Form8.sunSet = Now.AddHours(2)
        Ui.Run(Sub() main.Button_StartSequence.PerformClick())
        Assert.True(Ui.WaitFor(Function() main.Button_StartSequence.Text = "Paused"))
        ' Shortens the placeholder delay so the placeholder upload happens within the wait.
        Ui.Run(Sub() main.TimerPlaceHolderDelay.Interval = 100)
        Dim sky As String = IO.Path.Combine(host, "sky.jpg")
        Assert.True(Ui.WaitFor(Function() main.placeholderUploaded And Not SkyEye.Forms().Form2.BackgroundWorkerIntervaUpload.IsBusy))
        ' The host copy must match image.jpg in the day folder, meaning the placeholder is
        ' uploaded by way of that file.
        Assert.True(Ui.WaitFor(Function() File.Exists(sky) AndAlso File.ReadAllBytes(sky).SequenceEqual(File.ReadAllBytes(IO.Path.Combine(SkyEye.DayFolder(), "image.jpg")))))
        Using uploaded As New Bitmap(sky)
            Assert.Equal(New Size(40, 30), uploaded.Size)
        End Using

        ' Without an image of the user's, the logo.
        Ui.Run(Sub()
                   ' With no placeholder path set, the logo in Documents is uploaded instead.
                   SkyEye_2.My.Settings.placeholder = ""
                   main.UploadPlaceholder()
               End Sub)
        Assert.True(Ui.WaitFor(Function() Not SkyEye.Forms().Form2.BackgroundWorkerIntervaUpload.IsBusy AndAlso File.ReadAllBytes(sky).SequenceEqual(File.ReadAllBytes(IO.Path.Combine(SkyEye.Documents, "SkyEyeII_logo_1.jpg")))))
    End Sub

    <Fact>
    Public Sub ARefusedUploadShowsNetworkError()
        Dim main As Form1 = StartUploading()
        Ui.Run(Sub()
                   ' Pointing the path at a folder the host lacks makes the server refuse the
                   ' upload.
                   SkyEye.Forms().Form8.ServerPathTextBox.Text = SkyEye.Forms().Form8.ServerPathTextBox.Text.Replace("/sky.jpg", "/missing/sky.jpg")
                   main.Button_StartSequence.PerformClick()
               End Sub)
        Assert.True(Ui.WaitFor(Function() main.WebserverResponseLabel.Text = "Network Error", 30))
        Ui.Run(Sub() main.btnStop.PerformClick())
        Assert.Equal("Network Error", Ui.Get(Function() SkyEye.Forms().Form8.WebserverResponseLabel.Text))
        ' The night movie's upload, refused the same way, says so too.
        Form8.movieDirectory = Ui.Scratch("movie") & "/"
        File.WriteAllText(Form8.movieDirectory & "anomalyVideo.mp4", "movie")
        Ui.Run(Sub()
                   Form8.VideoFormatType = "mp4"
                   main.WebserverResponseLabel.Text = ""
                   SkyEye.Forms().Form2.UploadAnomaly()
               End Sub)
        Assert.True(Ui.WaitFor(Function() Not SkyEye.Forms().Form2.BackgroundWorkerAnomalyUpload.IsBusy And main.WebserverResponseLabel.Text <> ""))
        Assert.Equal("Network Error", Ui.Get(Function() main.WebserverResponseLabel.Text))
    End Sub
End Class

Public Class FetchTests
    Inherits WithServers

    ''' <summary>
    ''' SunCalculator takes longitude before latitude, here with zone 0 and no summer time. The
    ''' array matches the order of Shown: latitude, longitude, sunrise, sunset.
    ''' </summary>
    Private Shared Function SunLabels(ByVal latitude As Double, ByVal longitude As Double) As String()
        Dim sun As New Astronomy.SunCalculator(longitude, latitude, 0, False)
        Return {latitude.ToString, longitude.ToString, "Sunrise: " & sun.CalculateSunRise(Today).ToShortTimeString, "Sunset: " & sun.CalculateSunSet(Today).ToShortTimeString}
    End Function

    Private Shared Function Shown(ByVal settings As Form8) As String()
        Return Ui.Get(Function() {settings.tboxLat.Text, settings.tBoxLong.Text, settings.lblSunrise.Text, settings.lblSunset.Text})
    End Function

    <Fact>
    Public Sub FetchFillsTheCoordinatesAndSunTimesFromTheService()
        servers.Geolocation()
        Dim main As Form1 = SkyEye.Start()
        Ui.Run(Sub()
                   main.ToolStripMenuItemProgramSettings.PerformClick()
                   SkyEye.Forms().Form8.btnFetch.PerformClick()
               End Sub)
        Assert.Equal(SunLabels(51.5074, -0.1278), Shown(Ui.Get(Function() SkyEye.Forms().Form8)))
    End Sub

    <Fact>
    Public Sub FetchWithTheServiceDownKeepsTheBoxesAndRecalculates()
        ' No geolocation stub is set up, so the fetch fails. The typed coordinates must stay in
        ' the boxes and the sun times must still be worked out from them.
        Dim main As Form1 = SkyEye.Start()
        Dim settings As Form8 = Ui.Get(Function() SkyEye.Forms().Form8)
        Ui.Run(Sub()
                   main.ToolStripMenuItemProgramSettings.PerformClick()
                   settings.tboxLat.Text = "48.85"
                   settings.tBoxLong.Text = "2.35"
                   settings.btnFetch.PerformClick()
               End Sub)
        Assert.Equal(SunLabels(48.85, 2.35), Shown(settings))
    End Sub
End Class
