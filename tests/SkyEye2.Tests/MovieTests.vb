Imports SkyEye_2
Imports System.Drawing.Imaging

''' <summary>
''' Builds frame folders with controlled write times and checks the movies made from them: the
''' viewer's movie, the interval movie and the night movie.
''' </summary>
Public Class MovieTests
    Inherits WithServers
    ''' <summary>Writes frames "image 0.jpg" ... into folder, each last written at the given time.</summary>
    Friend Shared Sub Jpegs(ByVal folder As String, ByVal count As Integer, ByVal written As Date)
        Directory.CreateDirectory(folder)
        For i As Integer = 0 To count - 1
            Dim path As String = IO.Path.Combine(folder, "image " & i & ".jpg")
            Using frame As New Bitmap(160, 120, PixelFormat.Format24bppRgb), g As Graphics = Graphics.FromImage(frame)
                ' The grey level is i*10, and Color.FromArgb throws above 255, so count can be at
                ' most 26.
                g.Clear(Color.FromArgb(i * 10, i * 10, i * 10))
                frame.Save(path, ImageFormat.Jpeg)
            End Using
            ' Set after saving, because the save stamps the current time. Code that picks frames
            ' by time then sees the given time.
            File.SetLastWriteTime(path, written)
        Next
    End Sub

    <Fact>
    Public Sub ViewerMakesAMovieOfTheChosenFrames()
        Dim main As Form1 = SkyEye.Start()
        Dim day As String = SkyEye.DayFolder()
        Jpegs(day, 6, Now)
        Ui.Run(Sub() main.ToolStripMenuItemViewer.PerformClick())
        Dim viewer As Form7 = Ui.Get(Function() SkyEye.Forms().Form7)
        ' Made from PNG frames, opened in the viewer.
        day = Ui.Scratch("pngs")
        For i As Integer = 0 To 5
            Using frame As New Bitmap(160, 120, PixelFormat.Format24bppRgb), g As Graphics = Graphics.FromImage(frame)
                ' Red level i*40, from 0 to 200 across the six frames.
                g.Clear(Color.FromArgb(i * 40, 0, 0))
                frame.Save(IO.Path.Combine(day, "image " & i & ".png"), ImageFormat.Png)
            End Using
        Next
        Ui.Answering(Sub() viewer.FIlePath.PerformClick(), Ui.ChooseFile(IO.Path.Combine(day, "image 0.png")), DialogResult.OK)
        ' Creating a movie before an end frame is chosen only shows how to pick one.
        Assert.Equal({"Click on 'End' button while desired ending frame is being displayed"}, Ui.Answering(Sub() viewer.CreateMovie.PerformClick(), DialogResult.OK))
        Ui.Run(Sub()
                   viewer.TextBox1.Text = "4"
                   viewer.StartFrame.PerformClick()
                   viewer.TextBox1.Text = "2"
                   viewer.EndFrame.PerformClick()
               End Sub)
        ' Start 4 after end 2 is refused, and no SubFolder is created, so the check happens before
        ' any work on the frames.
        Assert.Equal({"End file number must be higher than start file number"}, Ui.Answering(Sub() viewer.CreateMovie.PerformClick(), DialogResult.OK))
        Assert.False(Directory.Exists(IO.Path.Combine(day, "SubFolder")))

        Ui.Run(Sub()
                   viewer.TextBox1.Text = "1"
                   viewer.StartFrame.PerformClick()
                   viewer.TextBox1.Text = "4"
                   viewer.EndFrame.PerformClick()
                   ' Index 1 chooses the format that yields SkyeyeVideo.wmv.
                   viewer.MovieFormatComboBox.SelectedIndex = 1
                   viewer.CreateMovie.PerformClick()
               End Sub)
        Assert.True(Ui.WaitFor(Function() SkyEye.Forms().Form12.Visible, 60))
        Assert.True(New FileInfo(IO.Path.Combine(day, "SkyeyeVideo.wmv")).Length > 1000)
        Assert.False(Directory.Exists(IO.Path.Combine(day, "SubFolder")))
    End Sub

    <Fact>
    Public Sub IntervalMovieIsMadeFromTheLastFramesUploadedAndItsRenderTimeShown()
        SkyEye.Frames(90)
        Dim main As Form1 = servers.Connect(host, Servers.Secret, Sub()
                                                                      SkyEye_2.My.Settings.uploadOn_ = True
                                                                      SkyEye_2.My.Settings.ul_filename = "sky"
                                                                      SkyEye_2.My.Settings.intervalMovie = True
                                                                      SkyEye_2.My.Settings.intValue = 15
                                                                      SkyEye_2.My.Settings.fcValue = 10
                                                                      SkyEye_2.My.Settings.interval_value = 60
                                                                  End Sub)
        Jpegs(SkyEye.DayFolder(), 12, Now)
        SkyEye.Connect(main, 1)
        Ui.Run(Sub() main.Button_StartSequence.PerformClick())
        Dim settings As Form8 = Ui.Get(Function() SkyEye.Forms().Form8)
        Assert.Equal({True, True}, Ui.Get(Function() {settings.TimerIntervalMovie.Enabled, settings.TimerIntervalMovie.Interval = 15 * 60000}))
        ' What the movie timer does when its minutes are up.
        Ui.Run(Sub() settings.Create_Interval_Movie())
        Dim movie As String = IO.Path.Combine(SkyEye.DayFolder(), "intervalVideo.mp4")
        Assert.True(Ui.WaitFor(Function() File.Exists(movie), 90))
        Assert.True(New FileInfo(movie).Length > 1000)
        ' The render time shows as a number followed by " sec.", for example "12.3 sec.".
        Assert.Matches("^[0-9.]+ sec\.$", Ui.Get(Function() SkyEye.Forms().Form6.lblRender.Text))
        Ui.Run(Sub() main.btnStop.PerformClick())
        ' Uploaded beside the frames' name, as sky.mp4.
        Assert.True(Ui.WaitFor(Function() File.Exists(IO.Path.Combine(host, "sky.mp4")) AndAlso File.ReadAllBytes(IO.Path.Combine(host, "sky.mp4")).SequenceEqual(File.ReadAllBytes(movie))))
    End Sub

    <Fact>
    Public Sub NightMovieIsMadeFromLastNightsFramesAndUploaded()
        SkyEye.Frames(90)
        Dim main As Form1 = servers.Connect(host, Servers.Secret, Sub()
                                                                      SkyEye_2.My.Settings.uploadOn_ = True
                                                                      SkyEye_2.My.Settings.ul_filename = "sky"
                                                                      SkyEye_2.My.Settings.rBtnNighttime = True
                                                                      SkyEye_2.My.Settings.rbtndaynight_ = False
                                                                      SkyEye_2.My.Settings.ntMovie = True
                                                                      SkyEye_2.My.Settings.intervalMovie = True
                                                                      SkyEye_2.My.Settings.fcValue = 10
                                                                      SkyEye_2.My.Settings.interval_value = 1
                                                                  End Sub)
        ' Sunrise an hour ago makes it daytime, so the night-only sequence pauses.
        Form8.sunRise = Now.AddHours(-1)
        Form8.sunSet = Now.AddHours(2)
        ' Yesterday's frames live in a folder named MM-dd-yyyy under imageFileFolder.
        Dim yesterday As String = IO.Path.Combine(SkyEye_2.My.Settings.imageFileFolder, Format(Now.AddDays(-1), "MM-dd-yyyy"))
        ' Frames 0 to 2 are stamped 30 minutes before yesterday's sunset, so they belong before
        ' the night.
        Jpegs(yesterday, 3, Form8.sunSet.AddDays(-1).AddMinutes(-30))
        ' Jpegs always starts at "image 0", so the after-sunset frames are written in "late" and
        ' moved to numbers 3 to 5. The move keeps their write time, one hour after sunset.
        Jpegs(IO.Path.Combine(yesterday, "late"), 3, Form8.sunSet.AddDays(-1).AddHours(1))
        For i As Integer = 0 To 2
            File.Move(IO.Path.Combine(yesterday, "late", "image " & i & ".jpg"), IO.Path.Combine(yesterday, "image " & (i + 3) & ".jpg"))
        Next
        ' Twelve frames stamped two hours before today's sunrise, which is three hours ago.
        Jpegs(SkyEye.DayFolder(), 12, Form8.sunRise.AddHours(-2))
        SkyEye.Connect(main, 1)
        Ui.Run(Sub() main.Button_StartSequence.PerformClick())
        Assert.True(Ui.WaitFor(Function() main.Button_StartSequence.Text = "Paused"))
        ' The delay armed for the night movie, run out while an interval movie is still being made:
        ' the night movie waits for it, and both are made.
        Ui.Run(Sub()
                   SkyEye.Forms().Form8.Create_Interval_Movie()
                   ' Shortens the night-movie delay so it runs out while the interval movie
                   ' started just before is still being made.
                   main.TimerAnomalyMovieCreateDelay.Interval = 100
               End Sub)
        Dim movie As String = IO.Path.Combine(SkyEye.DayFolder(), "anomalyVideo.mp4")
        Assert.True(Ui.WaitFor(Function() File.Exists(movie), 180))
        Assert.True(New FileInfo(movie).Length > 1000)
        Assert.True(New FileInfo(IO.Path.Combine(SkyEye.DayFolder(), "intervalVideo.mp4")).Length > 1000)
        ' list.txt names the frames used for the movie. Backslashes are turned into slashes so the
        ' day-folder matching does not depend on the separator.
        Dim used As String() = File.ReadAllLines(IO.Path.Combine(SkyEye.DayFolder(), "SubFolder", "list.txt")).Select(Function(l) l.Replace("\", "/")).ToArray()
        ' Takes the last space-separated token, for example "5.jpg", and keeps the part before the
        ' dot as the frame number.
        Dim numbers = Function(day As Date) used.Where(Function(l) l.Contains(Format(day, "MM-dd-yyyy"))).Select(Function(l) CInt(l.Split(" "c).Last().Split("."c)(0))).ToArray()
        ' Only yesterday's after-sunset frames 3, 4 and 5 are used.
        Assert.Equal({3, 4, 5}, numbers(Now.AddDays(-1)))
        ' Today's frames from before sunrise, and no name without a frame (the camera's "image 0" is newer).
        Assert.Equal(Enumerable.Range(1, 11).ToArray(), numbers(Now))
        ' Uploaded beside the frames' name, as anomaly.mp4.
        Assert.True(Ui.WaitFor(Function() File.Exists(IO.Path.Combine(host, "anomaly.mp4")) AndAlso File.ReadAllBytes(IO.Path.Combine(host, "anomaly.mp4")).SequenceEqual(File.ReadAllBytes(movie))))
    End Sub
End Class
