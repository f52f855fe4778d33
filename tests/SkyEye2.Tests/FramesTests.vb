Imports SkyEye_2
Imports System.Drawing.Imaging

Public Class FramesTests
    ''' <summary>Counts the pixels of the image at path that are near color, above and below row y.</summary>
    Private Shared Function Near(ByVal path As String, ByVal color As Color, ByVal y As Integer) As Integer()
        Dim counts(1) As Integer
        Using image As New Bitmap(path)
            For py As Integer = 0 To image.Height - 1
                For px As Integer = 0 To image.Width - 1
                    Dim c As Color = image.GetPixel(px, py)
                    ' CInt is needed because Byte minus Byte stays Byte in VB, so 50 - 100 would
                    ' throw OverflowException instead of giving -50.
                    If Math.Abs(CInt(c.R) - color.R) < 60 And Math.Abs(CInt(c.G) - color.G) < 60 And Math.Abs(CInt(c.B) - color.B) < 60 Then counts(If(py < y, 0, 1)) += 1
                Next
            Next
        End Using
        Return counts
    End Function

    <Fact>
    Public Sub SnapshotSavesStampsAndShowsTheFrame()
        SkyEye.Frames(100)
        Dim main As Form1 = SkyEye.Start(configure:=Sub()
                                                        SkyEye_2.My.Settings.dstampColor = Color.Red
                                                        SkyEye_2.My.Settings.font_Combo = "22"
                                                    End Sub)
        SkyEye.Connect(main, 1)
        Ui.Run(Sub() main.Button_Snaphot.PerformClick())
        Dim day As String = SkyEye.DayFolder()
        ' The first snapshot is image 0.jpg; the wait also needs PictureBox2 to hold an image.
        Assert.True(Ui.WaitFor(Function() File.Exists(IO.Path.Combine(day, "image 0.jpg")) And main.PictureBox2.Image IsNot Nothing))
        Assert.Equal("APV= 100", Ui.Get(Function() main.Label9.Text))
        ' Frame, date, time and APV in red at 22 points: from 22 * 5.1 above the bottom down.
        Dim red As Integer() = Near(IO.Path.Combine(day, "image 0.jpg"), Color.Red, 480 - CInt(22 * 5.1) - 5)
        ' The split row: CInt(22 * 5.1) = 112, and 480 - 112 - 5 = 363, so rows 0 to 362 of the
        ' 480-row frame must hold no red and the rows from 363 down over 200 red pixels.
        Assert.Equal(0, red(0))
        Assert.True(red(1) > 200)
        Ui.Run(Sub() main.Button_Snaphot.PerformClick())
        Assert.True(Ui.WaitFor(Function() File.Exists(IO.Path.Combine(day, "image 1.jpg"))))
        ' The BMP of the second snapshot is removed once its JPEG exists, while image 2.bmp is
        ' already there at that point.
        Assert.True(Ui.WaitFor(Function() Not File.Exists(IO.Path.Combine(day, "image 1.bmp"))))
        Assert.True(File.Exists(IO.Path.Combine(day, "image 2.bmp")))
        ' A snapshot alone leaves the sequence timer off.
        Assert.False(Ui.Get(Function() main.Timer_Sequence.Enabled))
    End Sub

    <Fact>
    Public Sub SequenceTakesNumberedFramesAtTheIntervalUntilStopped()
        SkyEye.Frames(60)
        Dim main As Form1 = SkyEye.Start(configure:=Sub() SkyEye_2.My.Settings.interval_value = 2)
        SkyEye.Connect(main, 1)
        Ui.Run(Sub() main.Button_StartSequence.PerformClick())
        Dim day As String = SkyEye.DayFolder()
        ' With a 2-second interval the countdown reads 1 second before the next image.
        Assert.True(Ui.WaitFor(Function() main.lblSnapTimer.Text = "1 sec(s) until next image"))
        ' image 2.jpg means frames 0, 1 and 2 were written at the interval.
        Assert.True(Ui.WaitFor(Function() File.Exists(IO.Path.Combine(day, "image 2.jpg")), 30))
        Assert.Equal({"APV= 60"}, {Ui.Get(Function() main.Label9.Text)})
        ' A snapshot taken meanwhile does not stop the sequence: frames go on after it.
        Ui.Run(Sub() main.Button_Snaphot.PerformClick())
        ' PicNumber plus one is the number the next sequence frame should carry once the snapshot
        ' has taken its own.
        Dim after As Integer = Ui.Get(Function() main.PicNumber) + 1
        Assert.True(Ui.WaitFor(Function() File.Exists(IO.Path.Combine(day, "image " & after & ".jpg")), 30))
        Ui.Run(Sub() main.btnStop.PerformClick())
        Assert.Equal({"", "Start Sequence", "False"}, Ui.Get(Function() {main.lblSnapTimer.Text, main.Button_StartSequence.Text, main.Timer_Sequence.Enabled.ToString}))
    End Sub

    <Fact>
    Public Sub SequenceStoppedWhileItsFrameIsProcessedTakesNoFurtherFrame()
        SkyEye.Frames(60)
        Dim main As Form1 = SkyEye.Start(configure:=Sub() SkyEye_2.My.Settings.interval_value = 1)
        SkyEye.Connect(main, 1)
        Ui.Run(Sub() main.Button_StartSequence.PerformClick())
        ' Stop is clicked once the frame is captured, before its JPEG is written.
        Assert.True(Ui.WaitFor(Function()
                                   ' Returns False until TimerSnapshotDelay runs, so Stop is
                                   ' clicked once, right when the delay starts.
                                   If Not main.TimerSnapshotDelay.Enabled Then Return False
                                   main.btnStop.PerformClick()
                                   Return True
                               End Function))
        Dim day As String = SkyEye.DayFolder()
        Assert.True(Ui.WaitFor(Function() File.Exists(IO.Path.Combine(day, "image 0.jpg"))))
        ' 2.5 seconds span more than two 1-second intervals, so a sequence still running would
        ' have written image 1.jpg.
        Threading.Thread.Sleep(2500)
        Assert.Equal({"False", "False"}, Ui.Get(Function() {main.Timer_Sequence.Enabled.ToString, File.Exists(IO.Path.Combine(day, "image 1.jpg")).ToString}))
    End Sub

    <Fact>
    Public Sub TakeDarkFrameSavesItSetsThePedestalAndSubtractsItFromFrames()
        SkyEye.Frames(12)
        ' A hot pixel in the top-left corner: the dark frame's first bytes lie above the pedestal.
        Using frame As New Bitmap(64, 48, PixelFormat.Format24bppRgb), g As Graphics = Graphics.FromImage(frame)
            g.Clear(Color.FromArgb(12, 12, 12))
            frame.SetPixel(0, 0, Color.White)
            frame.Save(IO.Path.Combine(Environment.GetEnvironmentVariable("SKYEYE_CAMERA_FRAMES"), "frame000.png"), ImageFormat.Png)
        End Using
        ' Deleted first, so the file found later can only be the one the routine wrote.
        File.Delete(IO.Path.Combine(SkyEye.Documents, "DarkFrame.bmp"))
        Dim main As Form1 = SkyEye.Start()
        SkyEye.Connect(main, 0)
        Ui.Run(Sub() main.ToolStripMenuItemProgramSettings.PerformClick())
        Dim settings As Form8 = Ui.Get(Function() SkyEye.Forms().Form8)
        ' Cancelling the prompt starts neither the dark exposure timer nor the routine.
        Ui.Answering(Sub() settings.btnDarkFrame.PerformClick(), DialogResult.Cancel)
        Assert.Equal({False, False}, Ui.Get(Function() {main.TimerDarkExposure.Enabled, main.darkFrameRoutine}))

        Ui.Answering(Sub() settings.btnDarkFrame.PerformClick(), DialogResult.OK)
        Assert.Equal({True, True}, Ui.Get(Function() {main.TimerDarkExposure.Enabled, main.darkFrameRoutine}))
        ' A 10 ms interval keeps the dark exposure from holding up the test.
        Ui.Run(Sub() main.TimerDarkExposure.Interval = 10)
        ' Form11 stays visible until its OK button hides it, so its appearing marks the end of the
        ' routine.
        Assert.True(Ui.WaitFor(Function() SkyEye.Forms().Form11.Visible, 30))
        Assert.True(File.Exists(IO.Path.Combine(SkyEye.Documents, "DarkFrame.bmp")))
        ' The pedestal comes out 12, the frame's background level, not the hot pixel's 255, and
        ' the dark box is left checked.
        Assert.Equal({12D, 1D}, Ui.Get(Function() {SkyEye.Forms().Form13.numUpDn_Pedestal.Value, If(settings.ckbxdark.Checked, 1D, 0D)}))

        SkyEye.Frames(80)
        Ui.Run(Sub()
                   Ui.Press(main.ckbxFullAuto)
                   main.trackBarExposure.Value = 10
                   Ui.Release(main.trackBarExposure)
                   main.Save_Image()
               End Sub)
        ' With the dark box checked, the label takes the "*APV: " form instead of "APV= ".
        Assert.True(Ui.WaitFor(Function() main.Label9.Text = "*APV: 80"))
    End Sub

    <Fact>
    Public Sub PedestalFinderFetchesTheDarkFrameOrReadsAChosenFile()
        Dim dark As String = IO.Path.Combine(SkyEye.Documents, "DarkFrame.bmp")
        Dim main As Form1 = SkyEye.Start()
        ' Deleted after Start, so Fetch below finds no dark frame and shows the message.
        File.Delete(dark)
        Ui.Run(Sub()
                   main.ToolStripMenuItemAdvanced.PerformClick()
                   SkyEye.Forms().Form13.btn_PedestalAcquire.PerformClick()
               End Sub)
        Dim finder As Form15 = Ui.Get(Function() SkyEye.Forms().Form15)
        Assert.Equal({"Cannot locate 'DarkFrame.bmp'. Please manually navigate to the correct file location"}, Ui.Answering(Sub() finder.btnFetch.PerformClick(), DialogResult.OK))

        Dim other As String = IO.Path.Combine(Ui.Scratch("chosen"), "other.bmp")
        ' One bitmap is saved twice: the dark frame uniformly 7 and the chosen file uniformly 21,
        ' so any pixel read gives that level.
        Using frame As New Bitmap(8, 8), g As Graphics = Graphics.FromImage(frame)
            g.Clear(Color.FromArgb(7, 7, 7))
            frame.Save(dark, ImageFormat.Bmp)
            g.Clear(Color.FromArgb(21, 21, 21))
            frame.Save(other, ImageFormat.Bmp)
        End Using
        ' Fetch now finds DarkFrame.bmp and fills both the finder's box and Form13's pedestal with
        ' 7.
        Ui.Run(Sub() finder.btnFetch.PerformClick())
        Assert.Equal({"7", "7"}, Ui.Get(Function() {finder.TextBoxPedsetal.Text, SkyEye.Forms().Form13.numUpDn_Pedestal.Value.ToString}))
        Ui.Answering(Sub() finder.OpenFile.PerformClick(), Ui.ChooseFile(other), DialogResult.OK)
        Assert.Equal({"21", "21"}, Ui.Get(Function() {finder.TextBoxPedsetal.Text, SkyEye.Forms().Form13.numUpDn_Pedestal.Value.ToString}))
    End Sub
End Class
