Imports SkyEye_2
Imports TIS.Imaging

Public Class CameraTests
    Private Shared Function Value(ByVal main As Form1, ByVal item As String) As Double
        Return main.IcImagingControl1.VCDPropertyItems.Find(Of VCDAbsoluteValueProperty)(item, VCDGUIDs.VCDElement_Value).Value
    End Function

    ''' <summary>
    ''' The Auto element has its own key, such as "Exposure Auto" beside "Exposure Value", so the
    ''' switch never clashes with the value entry; a switch never set reads False.
    ''' </summary>
    Private Shared Function Auto(ByVal main As Form1, ByVal item As String) As Boolean
        Return main.IcImagingControl1.VCDPropertyItems.Find(Of VCDSwitchProperty)(item, VCDGUIDs.VCDElement_Auto).Switch
    End Function

    <Fact>
    Public Sub ConnectAndDisconnectTheDfCamera()
        Dim main As Form1 = SkyEye.Start()
        SkyEye.Connect(main, 0)
        ' In order: the gain, full auto and exposure boxes and the settings form's dark-frame
        ' button are enabled, TISCamConnected is set, and the interval box is hidden and the
        ' device list locked while connected.
        Assert.Equal({True, True, True, True, True, False, False}, Ui.Get(Function() {main.checkBoxGain.Enabled, main.ckbxFullAuto.Enabled, main.checkBoxExposure.Enabled, SkyEye.Forms().Form8.btnDarkFrame.Enabled, main.TISCamConnected, main.NumericUpDown_Interval.Visible, main.ComboBox_Devices.Enabled}))
        Assert.Equal("Disconnect", Ui.Get(Function() main.Button_Connect.Text))
        Ui.Run(Sub() main.Button_Connect.PerformClick())
        Assert.Equal({"Connect", "True", "False"}, Ui.Get(Function() {main.Button_Connect.Text, main.ComboBox_Devices.Enabled.ToString, main.Button_StartSequence.Enabled.ToString}))
        ' Disconnected, the camera no longer counts as connected and the dark frame is off.
        Assert.Equal({False, False}, Ui.Get(Function() {main.TISCamConnected, SkyEye.Forms().Form8.btnDarkFrame.Enabled}))
    End Sub

    <Fact>
    Public Sub ConnectAndDisconnectThePlainCamera()
        SkyEye.Frames(255)
        Dim main As Form1 = SkyEye.Start()
        SkyEye.Connect(main, 1)
        Assert.Equal({True, True, False, False, False, False, True}, Ui.Get(Function() {main.Button_Snaphot.Enabled, main.NumericUpDown_Interval.Visible, main.trackBarGain.Enabled, main.trackBarExposure.Enabled, main.ckbxFullAuto.Checked, SkyEye.Forms().Form8.ckbxdark.Enabled, main.otherCamConnected}))
        Assert.True(Ui.WaitFor(Function() Shows(main.PictureBox1, Color.White)))
        Ui.Run(Sub() main.Button_Connect.PerformClick())
        Assert.Equal({"Connect", "False"}, Ui.Get(Function() {main.Button_Connect.Text, main.otherCamConnected.ToString}))
        ' The camera is stopped: black frames from now on do not reach the view.
        SkyEye.Frames(0)
        Threading.Thread.Sleep(1000)
        Assert.True(Ui.Get(Function() Shows(main.PictureBox1, Color.White)))
    End Sub

    <Fact>
    Public Sub ConnectWithoutAFrameSizeAsksForOne()
        Dim main As Form1 = SkyEye.Start()
        ' SelectedIndex -1 leaves no frame size chosen, which the connect click answers with the
        ' message below and no connection.
        Ui.Run(Sub() main.ComboBox_FrameSize.SelectedIndex = -1)
        Assert.Equal({"Please select a frame size"}, Ui.Answering(Sub() main.Button_Connect.PerformClick(), DialogResult.OK))
        Assert.Equal("Connect To Camera", Ui.Get(Function() main.Button_Connect.Text))
        ' Started with the saved camera missing: the frame sizes are there, and the camera chosen anew connects.
        main = SkyEye.Start(configure:=Sub() SkyEye_2.My.Settings.camNameIndex = 5)
        Assert.Equal({"4", "640x480"}, Ui.Get(Function() {main.ComboBox_FrameSize.Items.Count.ToString, main.ComboBox_FrameSize.Text}))
        ' OnDropDown is protected, so it is called by reflection to raise the list's DropDown as
        ' if the user opened it before picking device 1.
        Ui.Run(Sub() GetType(ComboBox).GetMethod("OnDropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.ComboBox_Devices, {EventArgs.Empty}))
        SkyEye.Connect(main, 1)
        Assert.Equal("Disconnect", Ui.Get(Function() main.Button_Connect.Text))
    End Sub

    <Fact>
    Public Sub SlidersAndAutoBoxesReachTheCamera()
        Dim main As Form1 = SkyEye.Start()
        SkyEye.Connect(main, 0)
        Ui.Run(Sub()
                   Ui.Press(main.ckbxFullAuto)
                   main.trackBarExposure.Value = 12
                   Ui.Release(main.trackBarExposure)
                   main.trackBarGain.Value = 20
                   Ui.Release(main.trackBarGain)
               End Sub)
        ' In order: the exposure and gain the control holds, then myExposureValue; both slider
        ' positions reached the camera unchanged.
        Assert.Equal({12.0, 20.0, 12.0}, Ui.Get(Function() {Value(main, VCDGUIDs.VCDID_Exposure), Value(main, VCDGUIDs.VCDID_Gain), main.myExposureValue}))
        Assert.Equal({False, False}, Ui.Get(Function() {Auto(main, VCDGUIDs.VCDID_Exposure), Auto(main, VCDGUIDs.VCDID_Gain)}))
        Ui.Run(Sub()
                   main.checkBoxExposure.Checked = True
                   main.checkBoxGain.Checked = True
               End Sub)
        Assert.Equal({True, True}, Ui.Get(Function() {Auto(main, VCDGUIDs.VCDID_Exposure), Auto(main, VCDGUIDs.VCDID_Gain)}))
        Assert.Equal("Gain= 20 db", Ui.Get(Function() main.LabelGain.Text))
        ' Auto gain with the exposure set by hand: the exposure shown is the slider's.
        Ui.Run(Sub()
                   main.checkBoxExposure.Checked = False
                   main.trackBarExposure.Value = 7
                   Ui.Release(main.trackBarExposure)
               End Sub)
        Assert.Equal(7.0, Ui.Get(Function() main.myExposureValue))
    End Sub

    <Fact>
    Public Sub FullAutoStepsExposureAndGainToTheTargetApv()
        SkyEye.Frames(10)
        Dim main As Form1 = SkyEye.Start()
        SkyEye.Connect(main, 0)
        Ui.Run(Sub()
                   main.trackBarExposure.Value = 1
                   Ui.Release(main.trackBarExposure)
                   main.Button_StartSequence.PerformClick()
               End Sub)
        ' Dark frames: every third frame the exposure grows by a second, the gain to it plus 2.
        Assert.True(Ui.WaitFor(Function() Value(main, VCDGUIDs.VCDID_Exposure) = 2, 30))
        ' In order: exposure slider 2, gain slider 4 (2 plus 2), and the control's gain 4, so
        ' slider and camera agree.
        Assert.Equal({2, 4, 4}, Ui.Get(Function() {main.trackBarExposure.Value, main.trackBarGain.Value, CInt(Value(main, VCDGUIDs.VCDID_Gain))}))
        ' Bright frames: it steps back down, and at one second the gain goes to 2.
        SkyEye.Frames(200)
        Assert.True(Ui.WaitFor(Function() Value(main, VCDGUIDs.VCDID_Exposure) = 1, 30))
        Assert.Equal(2, Ui.Get(Function() main.trackBarGain.Value))
        Ui.Run(Sub() main.btnStop.PerformClick())
    End Sub

    <Fact>
    Public Sub ZoomPreviewMovesTheLiveViewToItsWindowAndBack()
        SkyEye.Frames(255)
        Dim main As Form1 = SkyEye.Start()
        SkyEye.Connect(main, 1)
        Ui.Run(Sub() main.ToolStripButtonZoomPreview.PerformClick())
        Dim preview As Form14 = Ui.Get(Function() SkyEye.Forms().Form14)
        Assert.True(Ui.Get(Function() preview.Visible))
        Assert.True(Ui.WaitFor(Function() Shows(preview.PictureBox1, Color.White)))
        Ui.Run(Sub() preview.Close())
        Assert.True(Ui.WaitFor(Function() Shows(main.PictureBox1, Color.White)))
        ' Exit with the preview open closes both windows, makes no main window anew and saves the settings.
        Ui.Run(Sub() main.ToolStripButtonZoomPreview.PerformClick())
        preview = Ui.Get(Function() SkyEye.Forms().Form14)
        Ui.Run(Sub() main.ExitToolStripMenuItem.PerformClick())
        Assert.Equal({True, True}, Ui.Get(Function() {main.IsDisposed, preview.IsDisposed}))
        ' The forms holder still returns the disposed main form, so exit did not create a new
        ' Form1.
        Assert.Same(main, Ui.Get(Function() SkyEye.Forms().m_Form1))
        Assert.Equal(1, Ui.Get(Function()
                                   ' Reload rereads the settings from storage, so the 1 checked
                                   ' below is what exit saved: the plain camera connected above.
                                   SkyEye_2.My.Settings.Reload()
                                   Return SkyEye_2.My.Settings.camNameIndex
                               End Function))
    End Sub

    ''' <summary>Whether the screen shows that color at the middle of box.</summary>
    Private Shared Function Shows(ByVal box As Control, ByVal expected As Color) As Boolean
        Using shot As New Bitmap(1, 1)
            Using g As Graphics = Graphics.FromImage(shot)
                ' Copies one screen pixel from the middle of box's client area, so the window must
                ' be on screen and uncovered there.
                g.CopyFromScreen(box.PointToScreen(New Point(box.ClientSize.Width \ 2, box.ClientSize.Height \ 2)), Point.Empty, New Size(1, 1))
            End Using
            ' ToArgb compares only the colour values; Color equality also weighs names, so
            ' Color.White would not equal the same colour read back by GetPixel.
            Return shot.GetPixel(0, 0).ToArgb() = expected.ToArgb()
        End Using
    End Function

    <Fact>
    Public Sub CameraSettingsAndMakeModelOpenTheDeviceDialog()
        Dim main As Form1 = SkyEye.Start()
        SkyEye.Connect(main, 0)
        Ui.Run(Sub() main.ToolStripMenuItemAdvanced.PerformClick())
        Assert.Equal({"Device Properties: DFK 33UX178 stand-in"}, Ui.Answering(Sub() SkyEye.Forms().Form13.btnCamSettings.PerformClick(), DialogResult.OK))
        Ui.Run(Sub() main.AboutToolStripMenuItem.PerformClick())
        Assert.Equal({"Device Properties: DFK 33UX178 stand-in"}, Ui.Answering(Sub() Ui.Press(SkyEye.Forms().Form6.lblMake), DialogResult.OK))
    End Sub
End Class
