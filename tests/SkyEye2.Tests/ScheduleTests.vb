Imports SkyEye_2
Imports System.Globalization

''' <summary>
''' Checks the sun calculator against known times and the schedule built on it: sun labels, pausing
''' by day or night, sunrise and sunset scripts, day folders, cleanup and the update check.
''' </summary>
Public Class ScheduleTests
    ''' <summary>
    ''' Arguments are longitude, latitude, zone value, summer time, date, and the expected rise and
    ''' set. Each result may differ by up to 3 minutes either way.
    ''' </summary>
    <Theory>
    <InlineData(-74.006, 40.7128, -75, True, 2024, 6, 21, "05:25", "20:31")>
    <InlineData(-0.1278, 51.5074, 0, False, 2024, 12, 21, "08:04", "15:53")>
    Public Sub SunriseAndSunsetMatchTheAlmanac(ByVal lon As Double, ByVal lat As Double, ByVal zone As Double, ByVal summer As Boolean, ByVal y As Integer, ByVal m As Integer, ByVal d As Integer, ByVal rise As String, ByVal sets As String)
        Dim calculator As New Astronomy.SunCalculator(lon, lat, zone, summer)
        Dim day As New Date(y, m, d)
        Assert.InRange((calculator.CalculateSunRise(day) - day.Add(TimeSpan.Parse(rise))).TotalMinutes, -3, 3)
        Assert.InRange((calculator.CalculateSunSet(day) - day.Add(TimeSpan.Parse(sets))).TotalMinutes, -3, 3)
    End Sub

    <Fact>
    Public Sub ProgramSettingsShowTheSunTimesAndTheAdjustedStartAndStop()
        Dim main As Form1 = SkyEye.Start(configure:=Sub()
                                                        SkyEye_2.My.Settings.longitude_ = "51.5"
                                                        SkyEye_2.My.Settings.latitude_ = "-0.13"
                                                        SkyEye_2.My.Settings.beforeSunrise = 30
                                                    End Sub)
        ' The expected times use longitude -0.13 and latitude 51.5 with zone 0 and no summer time.
        Dim expected As New Astronomy.SunCalculator(-0.13, 51.5, 0, False)
        Ui.Run(Sub() main.ToolStripMenuItemProgramSettings.PerformClick())
        Dim settings As Form8 = Ui.Get(Function() SkyEye.Forms().Form8)
        Dim rise As Date = expected.CalculateSunRise(Today), sets As Date = expected.CalculateSunSet(Today)
        ' The adjusted start is sunrise minus the 30 minutes of beforeSunrise. The adjusted stop
        ' equals sunset, since no offset after sunset is set.
        Assert.Equal({"Sunrise: " & rise.ToShortTimeString, "Sunset: " & sets.ToShortTimeString, rise.AddMinutes(-30).ToShortTimeString, sets.ToShortTimeString},
                     Ui.Get(Function() {settings.lblSunrise.Text, settings.lblSunset.Text, settings.lblAdjStart.Text, settings.lblAdjStop.Text}))
        Ui.Run(Sub()
                   settings.ckbxDST.Checked = True
                   settings.btnOk.PerformClick()
                   main.ToolStripMenuItemProgramSettings.PerformClick()
               End Sub)
        ' Saving with daylight saving checked and reopening the settings moves the shown sunrise
        ' one hour later.
        Assert.Equal("Sunrise: " & rise.AddHours(1).ToShortTimeString, Ui.Get(Function() settings.lblSunrise.Text))
    End Sub

    ''' <summary>Sets the sun times so that now is day or night.</summary>
    Private Sub MakeIt(ByVal day As Boolean)
        ' Daytime means sunrise an hour ago; night means sunrise still an hour away. Sunset is two
        ' hours ahead in both cases.
        Form8.sunRise = Now.AddHours(If(day, -1, 1))
        Form8.sunSet = Now.AddHours(2)
    End Sub

    <Fact>
    Public Sub NightOnlyPausesByDayResumesAtNightAndStartsTheChosenPrograms()
        Dim log As String = IO.Path.Combine(Ui.Scratch("scripts"), "ran.log")
        Dim script As String = IO.Path.Combine(IO.Path.GetDirectoryName(log), "sun.sh")
        ' The script appends its own path to the log, so the number of log lines counts how many
        ' times it ran.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo $0 >> " & log & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        SkyEye.Frames(40)
        Dim main As Form1 = SkyEye.Start(configure:=Sub()
                                                        SkyEye_2.My.Settings.rBtnNighttime = True
                                                        SkyEye_2.My.Settings.ntMovie = True
                                                        SkyEye_2.My.Settings.interval_value = 1
                                                        SkyEye_2.My.Settings.tBoxSunRiseScript = script
                                                        SkyEye_2.My.Settings.ckbxSunRiseScript = True
                                                        SkyEye_2.My.Settings.tBoxSunSetScript = script
                                                        SkyEye_2.My.Settings.ckbxSunSetScript = True
                                                    End Sub)
        SkyEye.Connect(main, 1)
        Ui.Run(Sub()
                   MakeIt(day:=True)
                   main.Button_StartSequence.PerformClick()
               End Sub)
        Assert.True(Ui.WaitFor(Function() main.Button_StartSequence.Text = "Paused"))
        ' While paused by day, the sequence timer is off, the placeholder and night-movie delays
        ' are armed, and the night-movie box is checked.
        Assert.Equal({False, True, True, True}, Ui.Get(Function() {main.Timer_Sequence.Enabled, main.TimerPlaceHolderDelay.Enabled, main.TimerAnomalyMovieCreateDelay.Enabled, SkyEye.Forms().Form8.ckbxNightMovie.Checked}))
        ' Pausing at day runs the sunrise script once.
        Assert.True(Ui.WaitFor(Function() File.Exists(log) AndAlso File.ReadAllLines(log).Length = 1))

        Ui.Run(Sub()
                   MakeIt(day:=False)
                   ' Called twice for the same night. The log must reach two lines and still hold
                   ' two after half a second, so the second call does not run the script again.
                   main.DuskDawn()
                   main.DuskDawn()
               End Sub)
        Assert.Equal({True, True}, Ui.Get(Function() {main.Timer_Sequence.Enabled, main.sequenceRunning}))
        Assert.True(Ui.WaitFor(Function() File.ReadAllLines(log).Length = 2))
        Threading.Thread.Sleep(500)
        Assert.Equal(2, File.ReadAllLines(log).Length)
        Ui.Run(Sub() main.btnStop.PerformClick())
    End Sub

    <Fact>
    Public Sub DayOnlyPausesAtNightAndResumesByDay()
        SkyEye.Frames(40)
        Dim main As Form1 = SkyEye.Start(configure:=Sub()
                                                        SkyEye_2.My.Settings.rBntDayOnly = True
                                                        SkyEye_2.My.Settings.rbtndaynight_ = False
                                                        SkyEye_2.My.Settings.interval_value = 1
                                                    End Sub)
        SkyEye.Connect(main, 1)
        Ui.Run(Sub()
                   MakeIt(day:=False)
                   main.Button_StartSequence.PerformClick()
               End Sub)
        Assert.True(Ui.WaitFor(Function() main.Button_StartSequence.Text = "Paused"))
        ' Day-only mode arms no night-movie delay when it pauses at night.
        Assert.False(Ui.Get(Function() main.TimerAnomalyMovieCreateDelay.Enabled))
        Ui.Run(Sub()
                   MakeIt(day:=True)
                   main.DuskDawn()
               End Sub)
        Assert.True(Ui.Get(Function() main.Timer_Sequence.Enabled))
        Ui.Run(Sub() main.btnStop.PerformClick())
    End Sub

    <Fact>
    Public Sub ANewDayStartsANewFolderAndTheCleanupDeletesOldDateFolders()
        ' Keeps two days, so folders last written four days ago are over the limit.
        Dim main As Form1 = SkyEye.Start(configure:=Sub() SkyEye_2.My.Settings.retain_days = 2)
        Dim images As String = Ui.Get(Function() SkyEye_2.My.Settings.imageFileFolder)
        ' Two folders are named like dates and one is not.
        Dim old As String = IO.Path.Combine(images, "12-01-2020"), recent As String = IO.Path.Combine(images, "12-31-2020"), other As String = IO.Path.Combine(images, "keep")
        For Each folder As String In {old, recent, other}
            Directory.CreateDirectory(folder)
        Next
        Directory.SetLastWriteTime(old, Now.AddDays(-4))
        Directory.SetLastWriteTime(other, Now.AddDays(-4))
        ' The cleanup runs in the minute after midnight, as the short time reads it, and not at noon.
        Dim changeDateAt = Sub(shortTime As String)
                               Ui.Run(Sub()
                                          Dim culture As CultureInfo = CType(CultureInfo.CurrentCulture.Clone(), CultureInfo)
                                          culture.DateTimeFormat.ShortTimePattern = "'" & shortTime & "'"
                                          Dim saved As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                                          Threading.Thread.CurrentThread.CurrentCulture = culture
                                          Try
                                              main.ChangeDate()
                                          Finally
                                              Threading.Thread.CurrentThread.CurrentCulture = saved
                                          End Try
                                      End Sub)
                           End Sub
        Ui.Run(Sub()
                   ' A past prevDate forces ChangeDate to start a new day; PicNumber 7 shows
                   ' whether the counter is reset.
                   main.prevDate = "12-31-2020"
                   main.PicNumber = 7
               End Sub)
        changeDateAt("12:01 PM")
        ' The new folder path is built with backslashes and ends with one.
        Assert.Equal(images & "\" & Format(Now, "MM-dd-yyyy") & "\", Form1.FileFolderName)
        Assert.Equal(0, Ui.Get(Function() main.PicNumber))
        Assert.True(Directory.Exists(old))
        changeDateAt("12:01 AM")
        ' Only the old date folder is removed. The recent one was just written despite its old
        ' name, and the "keep" folder is old but not named like a date, so both a date name and an
        ' old write time are needed for deletion.
        Assert.Equal({False, True, True}, {Directory.Exists(old), Directory.Exists(recent), Directory.Exists(other)})
    End Sub

    <Fact>
    Public Sub CheckForUpdatesReturnsWithoutError()
        Dim main As Form1 = SkyEye.Start()
        ' Checking for updates shows no message box and leaves Form5 hidden.
        Assert.Empty(Ui.Answering(Sub() main.ToolStripMenuItemUpdate.PerformClick()))
        Assert.False(Ui.Get(Function() SkyEye.Forms().Form5.Visible))
    End Sub
End Class
