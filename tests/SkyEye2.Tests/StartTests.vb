Imports SkyEye_2

''' <summary>
''' Each test starts the program through SkyEye.Start, which sets every writable default-form
''' property to Nothing and resets the settings to their defaults with a scratch image folder,
''' unless keepSettings is given.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartMakesTheFoldersFillsTheListsAndRestoresTheSettings()
        ' configure runs after that reset and before Form1 is first made, so the main form loads
        ' these values: camNameIndex 1 picks the second device name and camResIndex 2 the third
        ' frame size, as the asserts below on the combo boxes' text check.
        Dim main As Form1 = SkyEye.Start(configure:=Sub()
                                                        SkyEye_2.My.Settings.camNameIndex = 1
                                                        SkyEye_2.My.Settings.camResIndex = 2
                                                        SkyEye_2.My.Settings.rBtnNighttime = True
                                                        SkyEye_2.My.Settings.rbtndaynight_ = False
                                                    End Sub)
        Assert.True(Directory.Exists(SkyEye.Documents))
        Assert.True(Directory.Exists(SkyEye.DayFolder()))
        Assert.Equal({"DFK 33UX178 stand-in", "USB 2.0 Camera stand-in"}, Ui.Get(Function() main.ComboBox_Devices.Items.Cast(Of String)().ToArray()))
        Assert.Equal({"640x480", "800x600", "1024x768", "1280x960"}, Ui.Get(Function() main.ComboBox_FrameSize.Items.Cast(Of String)().ToArray()))
        Assert.Equal("USB 2.0 Camera stand-in", Ui.Get(Function() main.ComboBox_Devices.Text))
        Assert.Equal("1024x768", Ui.Get(Function() main.ComboBox_FrameSize.Text))
        Assert.True(Ui.Get(Function() main.Button_Connect.Enabled))
        ' Form8 is made on first use and is expected to open with its night option checked,
        ' following the rBtnNighttime and rbtndaynight_ values given in configure.
        Assert.True(Ui.Get(Function() SkyEye.Forms().Form8.rbtnNight.Checked))
    End Sub

    <Fact>
    Public Sub AFirstStartWithTheFolderDialogCancelledMakesNoFolderAndStartAsksForOne()
        ' atRoot is today's day-folder name put straight under the root of the Documents path; the
        ' test checks twice that no such folder appears.
        Dim atRoot As String = IO.Path.GetPathRoot(SkyEye.Documents) & Format(Now, "MM-dd-yyyy")
        Dim main As Form1 = Nothing
        ' As at the first start of the program: no folder saved or in use.
        Ui.Answering(Sub() main = SkyEye.Start(configure:=Sub()
                                                               ' Form1's topFolder and FileFolderName are shared,
                                                               ' so they outlive the forms Start disposes and must
                                                               ' be cleared here as well as the saved folder
                                                               ' setting.
                                                               SkyEye_2.My.Settings.imageFileFolder = ""
                                                               Form1.topFolder = Nothing
                                                               Form1.FileFolderName = Nothing
                                                           End Sub), DialogResult.Cancel)
        Assert.False(Directory.Exists(atRoot))
        Assert.Equal("", Ui.Get(Function() SkyEye_2.My.Settings.imageFileFolder))
        ' Start asks for the folder; once chosen, the next Start runs the sequence there.
        SkyEye.Connect(main, 1)
        ' chosen is written straight into the shared Form1.topFolder, in place of a folder picked
        ' through a dialog.
        Dim chosen As String = Ui.Scratch("chosen")
        Ui.Run(Sub() Form1.topFolder = chosen)
        ' Pressing Start with no saved folder opens two modal dialogs in turn; each has its OK
        ' button clicked and gets the result OK, and element 0 of the returned texts is the first
        ' one's message.
        Assert.Equal("Please select a folder location to save the image files", Ui.Answering(Sub() main.Button_StartSequence.PerformClick(), Sub(dialog) Ui.Click(dialog, "OK"), DialogResult.OK, DialogResult.OK)(0))
        Assert.True(Ui.Get(Function() main.Button_StartSequence.Enabled))
        Ui.Run(Sub() main.Button_StartSequence.PerformClick())
        ' The first frame, image 0.jpg, must appear in chosen's day folder within 30 seconds
        ' rather than Ui.WaitFor's default of 20.
        Assert.True(Ui.WaitFor(Function() File.Exists(IO.Path.Combine(chosen, Format(Now, "MM-dd-yyyy"), "image 0.jpg")), 30))
        ' The sequence is stopped before atRoot is checked again, so a run that started also made
        ' no root-level folder.
        Ui.Run(Sub() main.btnStop.PerformClick())
        Assert.False(Directory.Exists(atRoot))
    End Sub

    <Fact>
    Public Sub ChoosingTheImageFolderIsSaved()
        Dim main As Form1 = SkyEye.Start()
        Dim chosen As String = Ui.Scratch("chosen")
        ' The dialog opens on the folder in use; the one it is closed on with OK is chosen.
        Ui.Run(Sub()
                   Form1.topFolder = chosen
                   main.ToolStripMenuItemProgramSettings.PerformClick()
               End Sub)
        Ui.Answering(Sub() SkyEye.Forms().Form8.btnSfd1.PerformClick(), Sub(dialog) Ui.Click(dialog, "OK"), DialogResult.OK)
        Assert.Equal(chosen, Ui.Get(Function()
                                        ' Reload re-reads the stored values, so the assert sees
                                        ' what the settings form saved rather than a value held
                                        ' only in memory.
                                        SkyEye_2.My.Settings.Reload()
                                        Return SkyEye_2.My.Settings.imageFileFolder
                                    End Function))
    End Sub

    <Fact>
    Public Sub ProgramAndAdvancedSettingsKeepTheirValuesThroughOkAndARestart()
        Dim main As Form1 = SkyEye.Start()
        Ui.Run(Sub()
                   main.ToolStripMenuItemProgramSettings.PerformClick()
                   Dim settings = SkyEye.Forms().Form8
                   settings.NmUpdDnRetainDays.Value = 7
                   settings.ckbxDateStamp.Checked = False
                   settings.tboxLat.Text = "40.7"
                   settings.tBoxLong.Text = "-74"
                   settings.btnOk.PerformClick()
                   main.ToolStripMenuItemAdvanced.PerformClick()
                   Dim advanced = SkyEye.Forms().Form13
                   advanced.NmUpDnADU.Value = 80
                   advanced.numUpDnGain.Value = 30
                   advanced.btnOk.PerformClick()
               End Sub)
        ' With keepSettings, Start reloads what both OK buttons saved instead of resetting it;
        ' Form8 and Form13 are made anew, so their values must come from the settings.
        main = SkyEye.Start(keepSettings:=True)
        ' NumericUpDown.Value is a Decimal, so the expected values are the Decimal literals 7D,
        ' 80D and 30D.
        Assert.Equal({7D, 80D, 30D}, Ui.Get(Function() {SkyEye.Forms().Form8.NmUpdDnRetainDays.Value, SkyEye.Forms().Form13.NmUpDnADU.Value, SkyEye.Forms().Form13.numUpDnGain.Value}))
        Assert.Equal({"40.7", "-74"}, Ui.Get(Function() {SkyEye.Forms().Form8.tboxLat.Text, SkyEye.Forms().Form8.tBoxLong.Text}))
        Assert.False(Ui.Get(Function() SkyEye.Forms().Form8.ckbxDateStamp.Checked))
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndTheCurrentValues()
        ' camResIndex 1 selects 800x600, which About shows as "800 x 600" with 800 × 600 = 480000
        ' pixels; camNameIndex is left as Reset made it, and the expected make is the first device
        ' name.
        Dim main As Form1 = SkyEye.Start(configure:=Sub() SkyEye_2.My.Settings.camResIndex = 1)
        Ui.Run(Sub() main.AboutToolStripMenuItem.PerformClick())
        Dim about As Form6 = Ui.Get(Function() SkyEye.Forms().Form6)
        Assert.True(Ui.Get(Function() about.Visible))
        Assert.Contains("ver.1.79", Ui.Get(Function() about.tboxAbout.Text))
        Assert.Equal({"800 x 600", "480000 pixels", "DFK 33UX178 stand-in"}, Ui.Get(Function() {about.lblFrame.Text, about.lblPixCount.Text, about.lblMake.Text}))
    End Sub

    <Fact>
    Public Sub ThePreviewZoomsInOutAndResets()
        Dim main As Form1 = SkyEye.Start()
        ' normal is the size before any zoom, and each step moves by 10% of it: with a 640-wide
        ' box, two zoom-ins give CInt(640 × 1.2) = 768 and one zoom-out then gives 704.
        Dim normal As Size = Ui.Get(Function() main.PictureBox2.Size)
        Ui.Run(Sub()
                   main.ToolStripButtonZoomIn.PerformClick()
                   main.ToolStripButtonZoomIn.PerformClick()
               End Sub)
        Assert.Equal(" 20%", Ui.Get(Function() main.ToolStripTextBoxZoomRatio.Text))
        Assert.Equal(CInt(normal.Width * 1.2), Ui.Get(Function() main.PictureBox2.Width))
        Ui.Run(Sub() main.ToolStripButtonZoomOut.PerformClick())
        Assert.Equal(CInt(normal.Width * 1.1), Ui.Get(Function() main.PictureBox2.Width))
        ' Reset must bring back both the " 0%" text and exactly the original size, not just a
        ' width near it.
        Ui.Run(Sub() main.ToolStripButtonReset.PerformClick())
        Assert.Equal({" 0%"}, {Ui.Get(Function() main.ToolStripTextBoxZoomRatio.Text)})
        Assert.Equal(normal, Ui.Get(Function() main.PictureBox2.Size))
    End Sub

    <Fact>
    Public Sub ExitSavesTheSettings()
        Dim main As Form1 = SkyEye.Start()
        Ui.Run(Sub()
                   ' SelectedIndex 3 is 1280x960 in the four-size list; Exit must store it as
                   ' camResIndex 3 and the daytime option as rBntDayOnly True, which becomes 1 in
                   ' the asserted pair.
                   main.ComboBox_FrameSize.SelectedIndex = 3
                   SkyEye.Forms().Form8.rbtnDaytime.Checked = True
               End Sub)
        Ui.Run(Sub() main.ExitToolStripMenuItem.PerformClick())
        Assert.Equal({3, 1}, Ui.Get(Function()
                                        ' Reload is needed so that only the values Exit wrote to
                                        ' storage are compared.
                                        SkyEye_2.My.Settings.Reload()
                                        Return {SkyEye_2.My.Settings.camResIndex, If(SkyEye_2.My.Settings.rBntDayOnly, 1, 0)}
                                    End Function))
    End Sub
End Class
