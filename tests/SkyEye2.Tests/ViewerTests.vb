Imports SkyEye_2
Imports System.Drawing.Imaging

''' <summary>
''' Every test but the scan's works on OpenViewer's six all-black frames, image 0.jpg to image
''' 5.jpg, written into today's day folder before the viewer opens.
''' </summary>
Public Class ViewerTests
    ''' <summary>Writes frames name0.jpg, name1.jpg, ... (from first on) into folder, each with a white spot where given.</summary>
    Private Shared Sub Jpegs(ByVal folder As String, ByVal name As String, ByVal first As Integer, ByVal ParamArray spots() As Point)
        Directory.CreateDirectory(folder)
        For i As Integer = 0 To spots.Length - 1
            Using frame As New Bitmap(320, 240, PixelFormat.Format24bppRgb), g As Graphics = Graphics.FromImage(frame)
                g.Clear(Color.Black)
                ' Point.Empty, which is (0, 0), means no spot, so a spot cannot be placed at the
                ' origin; any other point gets a 6 by 6 white square with that top-left corner.
                If Not spots(i).IsEmpty Then g.FillRectangle(Brushes.White, spots(i).X, spots(i).Y, 6, 6)
                ' File numbers count from first: with name "sky", first 1 and six spots, the files
                ' are sky1.jpg to sky6.jpg.
                frame.Save(IO.Path.Combine(folder, name & (first + i) & ".jpg"), ImageFormat.Jpeg)
            End Using
        Next
    End Sub

    ''' <summary>Starts the program with six frames in today's folder and opens the viewer.</summary>
    Private Shared Function OpenViewer() As Form7
        Dim main As Form1 = SkyEye.Start()
        ' The name "image " keeps its trailing space, which gives the file names such as "image
        ' 5.jpg" that the asserts expect.
        Jpegs(SkyEye.DayFolder(), "image ", 0, Point.Empty, Point.Empty, Point.Empty, Point.Empty, Point.Empty, Point.Empty)
        Ui.Run(Sub() main.ToolStripMenuItemViewer.PerformClick())
        Return Ui.Get(Function() SkyEye.Forms().Form7)
    End Function

    Private Shared Function Frame(ByVal viewer As Form7) As String
        ' Only the part of FrameNumber's text before the first carriage return, such as "Frame
        ' Number: 0", is compared.
        Return Ui.Get(Function() viewer.FrameNumber.Text.Split(ChrW(13))(0))
    End Function

    <Fact>
    Public Sub ViewerOpensTodaysFirstFramePlaysAndPauses()
        Dim viewer As Form7 = OpenViewer()
        Assert.Equal("Frame Number: 0", Frame(viewer))
        ' MaxFileNumber is 6, the count of frames written, while the frames themselves are
        ' numbered 0 to 5.
        Assert.Equal({6, 0}, Ui.Get(Function() {viewer.MaxFileNumber, viewer.TrackBar1.Minimum}))
        Assert.NotNull(Ui.Get(Function() viewer.PictureBox1.Image))
        Ui.Run(Sub() viewer.Play.PerformClick())
        Assert.Equal("Pause", Ui.Get(Function() viewer.Play.Text))
        ' It plays to the last frame and stops there, showing its number; Play starts over from the first.
        Assert.True(Ui.WaitFor(Function() viewer.Play.Text = "Play"))
        ' After playback stops on its own, the label and trackbar show frame 5 while Filenumber is
        ' back at 0, which is why the next Play starts from the first frame.
        Assert.Equal({"Frame Number: 5", "image 5.jpg", "5", "0"}, {Frame(viewer), IO.Path.GetFileName(Ui.Get(Function() viewer.PictureBox1.ImageLocation)), Ui.Get(Function() viewer.TrackBar1.Value.ToString), Ui.Get(Function() viewer.Filenumber.ToString)})
        Ui.Run(Sub()
                   ' Play is pressed and then pressed again, and that second press must pause with
                   ' Timer1 switched off.
                   viewer.NumericUpDown1.Value = 1
                   viewer.Play.PerformClick()
               End Sub)
        Ui.Run(Sub() viewer.Play.PerformClick())
        Assert.Equal({"Play", "False"}, Ui.Get(Function() {viewer.Play.Text, viewer.Timer1.Enabled.ToString}))
    End Sub

    <Fact>
    Public Sub ViewerStepsHoldsGoesToAFrameAndFollowsTheTrackbar()
        Dim viewer As Form7 = OpenViewer()
        Ui.Run(Sub() viewer.Forward.PerformClick())
        Assert.Equal("Frame Number: 1", Frame(viewer))
        Ui.Run(Sub() viewer.Backward.PerformClick())
        Assert.Equal("Frame Number: 0", Frame(viewer))
        ' Hold raises OnMouseDown directly, as a held button would; the test waits until repeated
        ' steps bring Filenumber to 3 or more, and after Release, Timer2 must be off.
        Ui.Run(Sub() Ui.Hold(viewer.Forward))
        Assert.True(Ui.WaitFor(Function() viewer.Filenumber >= 3))
        Ui.Run(Sub() Ui.Release(viewer.Forward))
        Assert.False(Ui.Get(Function() viewer.Timer2.Enabled))
        Ui.Run(Sub()
                   viewer.TextBox1.Text = "4"
                   viewer.Go_To.PerformClick()
               End Sub)
        Assert.Equal({"Frame Number: 4", "4"}, {Frame(viewer), Ui.Get(Function() viewer.TrackBar1.Value.ToString)})
        ' A second Go_To without new text opens a message box, and its message is the only dialog
        ' text returned.
        Assert.Equal({"Please enter frame number"}, Ui.Answering(Sub() viewer.Go_To.PerformClick(), DialogResult.OK))
        Ui.Run(Sub()
                   viewer.TrackBar1.Value = 2
                   ' Setting TrackBar.Value in code raises no Scroll event, so OnScroll is invoked
                   ' through reflection to run the handler that follows the bar.
                   GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(viewer.TrackBar1, {EventArgs.Empty})
               End Sub)
        Assert.Equal({"Frame Number: 2", "2", "image 2.jpg"}, {Frame(viewer), Ui.Get(Function() viewer.Filenumber.ToString), IO.Path.GetFileName(Ui.Get(Function() viewer.PictureBox1.ImageLocation))})
        ' Stepping from the second-last frame shows the last; one more step stays there.
        Ui.Run(Sub()
                   viewer.TextBox1.Text = "4"
                   viewer.Go_To.PerformClick()
                   viewer.Forward.PerformClick()
               End Sub)
        ' From frame 4 one Forward shows frame 5, and the next Forward leaves both the number and
        ' the image on 5.
        Assert.Equal({"Frame Number: 5", "image 5.jpg"}, {Frame(viewer), IO.Path.GetFileName(Ui.Get(Function() viewer.PictureBox1.ImageLocation))})
        Ui.Run(Sub() viewer.Forward.PerformClick())
        Assert.Equal({"Frame Number: 5", "image 5.jpg"}, {Frame(viewer), IO.Path.GetFileName(Ui.Get(Function() viewer.PictureBox1.ImageLocation))})
    End Sub

    <Fact>
    Public Sub ViewerZoomsAndShowsTheMousePositionAndMagnitude()
        Dim viewer As Form7 = OpenViewer()
        Dim normal As Size = Ui.Get(Function() viewer.PictureBox1.Size)
        Ui.Run(Sub() viewer.btnZoomIn.PerformClick())
        ' One zoom step is 10% here as well, so a 320-wide box would become 352, and one zoom-out
        ' returns exactly to normal.
        Assert.Equal({" 10%", CInt(normal.Width * 1.1).ToString}, Ui.Get(Function() {viewer.tBoxZoom.Text, viewer.PictureBox1.Width.ToString}))
        Ui.Run(Sub() viewer.btnZoomOut.PerformClick())
        Assert.Equal(normal, Ui.Get(Function() viewer.PictureBox1.Size))
        Ui.Run(Sub()
                   viewer.btnZoomIn.PerformClick()
                   viewer.btnReset.PerformClick()
               End Sub)
        Assert.Equal({" 0%"}, {Ui.Get(Function() viewer.tBoxZoom.Text)})
        ' Over the black frame the magnitude is at its limit of 15.
        Ui.Run(Sub()
                   ' The screen cursor and the event arguments are both put at (30, 20) in the
                   ' picture box, so either source of the position gives "x=30, y=20".
                   Cursor.Position = viewer.PictureBox1.PointToScreen(New Point(30, 20))
                   GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(viewer.PictureBox1, {New MouseEventArgs(MouseButtons.None, 0, 30, 20, 0)})
               End Sub)
        Assert.Equal("x=30, y=20  Mag=15", Ui.Get(Function() viewer.Mouse_Location_Label.Text))
    End Sub

    <Fact>
    Public Sub AnomalyScanCopiesTheFramesWithASpotAndSwitchesToThem()
        Dim viewer As Form7 = OpenViewer()
        ' The sky series goes into a "sky" subfolder of the night scratch folder, with spots only
        ' in sky3.jpg at (100, 100) and sky4.jpg at (200, 150).
        Dim night As String = IO.Path.Combine(Ui.Scratch("night"), "sky")
        Jpegs(night, "sky", 1, Point.Empty, Point.Empty, New Point(100, 100), New Point(200, 150), Point.Empty, Point.Empty)
        ' The file dialog is answered by typing sky1.jpg's full path and clicking Open, which
        ' switches the viewer to the sky series at frame 1.
        Ui.Answering(Sub() viewer.FIlePath.PerformClick(), Ui.ChooseFile(IO.Path.Combine(night, "sky1.jpg")), DialogResult.OK)
        Assert.Equal("Frame Number: 1", Frame(viewer))
        Dim places As New List(Of String), yellow As New List(Of Integer)
        ' Each label change that starts with "x=" records the text and counts the yellow pixels of
        ' the shown image, taking p Mod Width as x and p \ Width as y, so p = 330 in a 320-wide
        ' image is the pixel (10, 1).
        Ui.Run(Sub() AddHandler viewer.Anomaly_Location_Label.TextChanged, Sub()
                                                                             If Not viewer.Anomaly_Location_Label.Text.StartsWith("x=") Then Return
                                                                             places.Add(viewer.Anomaly_Location_Label.Text)
                                                                             Dim shown As Bitmap = viewer.PictureBox1.Image
                                                                             yellow.Add(Enumerable.Range(0, shown.Width * shown.Height).Count(Function(p) shown.GetPixel(p Mod shown.Width, p \ shown.Width).ToArgb() = Color.Yellow.ToArgb()))
                                                                         End Sub)
        ' The designer keeps the scan's button hidden: it is pressed as a click would.
        Dim message As List(Of String) = Ui.Answering(Sub() Ui.Press(viewer.Detection_Button), DialogResult.OK)
        ' DateString gives the current date as MM-dd-yyyy, the name of the subfolder the copied
        ' frames must be in.
        Dim anomalies As String = IO.Path.Combine(night, DateString)
        Assert.Contains(night & "\" & DateString, message(0))
        ' The two frames with spots give exactly anomaly1.jpg and anomaly2.jpg, and anomaly2.jpg
        ' must be a byte-for-byte copy of sky4.jpg.
        Assert.Equal({"anomaly1.jpg", "anomaly2.jpg"}, Directory.GetFiles(anomalies).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
        Assert.Equal(File.ReadAllBytes(IO.Path.Combine(night, "sky4.jpg")), File.ReadAllBytes(IO.Path.Combine(anomalies, "anomaly2.jpg")))
        ' Each spot found was shown circled, with its place.
        Assert.Equal(2, places.Count)
        Assert.Matches("^x=\d+, y=\d+$", places(1))
        ' The last spot found is the one at (200, 150), whose square covers x 200 to 205 and y 150
        ' to 155; the accepted ranges 197–206 and 147–156 allow a few pixels either way.
        Assert.InRange(Ui.Get(Function() viewer.pixel_x), 197, 206)
        Assert.InRange(Ui.Get(Function() viewer.pixel_y), 147, 156)
        ' Every frame shown with a spot must hold more than 300 yellow pixels, enough to show the
        ' circle was drawn.
        Assert.All(yellow, Sub(count) Assert.True(count > 300))
        ' The viewer now shows the anomalies.
        Assert.Equal({"anomaly", "3", "Paused"}, Ui.Get(Function() {viewer.FilenameOnly, viewer.MaxFileNumber.ToString, viewer.Anomaly_Location_Label.Text}))
        ' Numbered from 1, the last of them is reached by a step.
        Ui.Run(Sub() viewer.Forward.PerformClick())
        ' The anomalies count from 1 and MaxFileNumber is 3, so one Forward from the first reaches
        ' anomaly2.jpg as frame 2.
        Assert.Equal({"Frame Number: 2", "anomaly2.jpg"}, {Frame(viewer), IO.Path.GetFileName(Ui.Get(Function() viewer.PictureBox1.ImageLocation))})
    End Sub
End Class
