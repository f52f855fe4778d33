Imports System.IO
Imports System.Object
Imports System.Threading
Imports System.Drawing.Imaging
Imports TIS.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '#######################################################################################################################
    '                                                   FORM 1 LOAD SUB
    '#######################################################################################################################
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any failure here skips the rest of the setup; it is only logged.
        Try
            vers = "1.79"

            ' Shows the window before the folder dialog or connection messages that may follow.
            Me.Show()
            'Create folder in "My Documents" if it doesn't exist
            If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex") = False Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex")
            End If
            If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyEye2") = False Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyEye2")
            End If

            ' Create string to define directory to save settings
            settingsFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyEye2\"

            SaveFileName = "image"
            'Populate the comboboxes that show available devices and frame sizes
            Try
                'Create string of available devices
                ComboBox_Devices.Items.AddRange(cam.GetCaptureDevices())

                'Create string of available frame sizes
                For Each ftSize As String In [Enum].GetNames(GetType(DSCamCapture.FrameSizes))
                    ' Replace removes every lowercase "s" in the enum name, not just a leading
                    ' one.
                    ComboBox_FrameSize.Items.Add(ftSize.Replace("s", ""))
                Next
                ComboBox_FrameSize.SelectedIndex = My.Settings.camResIndex
                ' Selected last: a saved index past the devices present (camera unplugged) throws
                ' and is logged, with the frame sizes already in place for a later connect.
                ComboBox_Devices.SelectedIndex = My.Settings.camNameIndex

            Catch ex As Exception
                ErrorMessage = ex.ToString
                ErrorSub = "Form1_Load_a"
                WriteErrorLog()
            End Try

            'enable connect button if camera is powered up
            If ComboBox_Devices.Text.Contains("Select") = False Then
                Button_Connect.Enabled = True
            End If

            Button_Snaphot.Enabled = False

            ' disable start sequence if no top folder is selected
            If topFolder = "" Then
                Button_StartSequence.Enabled = False
            End If
            ' Default date-stamp color
            If My.Settings.dstampColor.IsEmpty Then
                dsColor = Color.LimeGreen
            Else
                dsColor = My.Settings.dstampColor
            End If
            ' Keeps the earlier date before it is overwritten. On first load this copies whatever
            ' dsDate held before.
            prevDate = dsDate
            dsDate = Format(Now, "MM-dd-yyyy")

            ' An empty saved folder opens the dialog. Cancelling it leaves topFolder empty, and no
            ' day folder is made until one is chosen.
            If My.Settings.imageFileFolder <> "" Then
                topFolder = My.Settings.imageFileFolder
            Else
                FolderDialog()
            End If

            ' FileFolderName is the same in both branches and always ends with a backslash, so
            ' file names can be appended directly.
            If topFolder <> "" And My.Computer.FileSystem.DirectoryExists(topFolder & "\" & dsDate) = False Then

                My.Computer.FileSystem.CreateDirectory(topFolder & "\" & dsDate)
                FileFolderName = topFolder & "\" & dsDate & "\"
            ElseIf topFolder <> "" Then
                FileFolderName = topFolder & "\" & dsDate & "\"
            End If

            ' Sunset is calculated only when both longitude and latitude are filled in.
            If Form8.tBoxLong.Text <> "" And Form8.tboxLat.Text <> "" Then
                Form8.CalcSunset()
            End If

            ' If more than one of these settings is True, the last one checked wins.
            If My.Settings.rbtndaynight_ = True Then
                Form8.rbtnDayandNight.Checked = True
            End If
            If My.Settings.rBntDayOnly = True Then
                Form8.rbtnDaytime.Checked = True
            End If
            If My.Settings.rBtnNighttime = True Then
                Form8.rbtnNight.Checked = True
            End If

            'Prime WebConnect object

            If Form8.ckbxautoHostConnect.Checked = True Then

                Form8.StartWebConnect()

            End If
            Form8.placeholderPath = My.Settings.placeholder
            Form8.ServerPathTextBox.Text = My.Settings.targetpath_
            picBoxDefault = PictureBox2.Size
            ' Showing the form once creates it and raises its Load event before hiding it; its
            ' dark-frame checkbox is read right after.
            Form8.Visible = True
            Form8.Visible = False

            If Form8.ckbxdark.Checked = True Then
                darkSubtractCheckBoxValue = True
            Else
                darkSubtractCheckBoxValue = False
            End If

            ' Restore last combo box font
            If My.Settings.font_Combo <> "" Then
                Form8.comboBxFont.Text = My.Settings.font_Combo
            End If

            Form13.lblSaturation.Text = Form13.TrackBarSaturation.Value.ToString & "%"
            LabelGain.Text = ""

            ' Auto sequence requires a connected camera, so it forces auto connect, which the
            ' block below acts on.
            If ckbxAutoSeq.Checked = True Then
                ckcbxAutoConnectCamera.Checked = True
            End If
        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "Form1_Load"
            WriteErrorLog()
        End Try

        ' A separate Try, so a connect failure still shows the USB message after setup errors have
        ' been logged.
        Try
            If ckcbxAutoConnectCamera.Checked = True And ComboBox_Devices.Text.Contains("Select") = False Then

                ConnectToCamera()
            End If

        Catch ex As Exception
            MessageBox.Show("Cannot connect to camera. Check USB cable.")
        End Try

    End Sub

    Public Sub FolderDialog()

        FolderBrowserDialog1.SelectedPath = topFolder '<-- Set path
        FolderBrowserDialog1.Description = "Please select a folder to save image files in."
        ' Cancel keeps the folder in use.
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' This is set after ShowDialog, so it only affects the next time the dialog is shown.
        FolderBrowserDialog1.ShowNewFolderButton = True '<-- Make sure users are allowed to select "Create New Folder"
        topFolder = FolderBrowserDialog1.SelectedPath
        ' Frames go to the chosen folder from now on.
        FileFolderName = topFolder & "\" & dsDate & "\"
        ' The sequence button is enabled only when a DF camera is already connected.
        If TISCamConnected = True Then
            Button_StartSequence.Enabled = True
        End If
        My.Settings.imageFileFolder = topFolder
        My.Settings.Save()

    End Sub
    '#######################################################################################################################
    '                                     CONNECT TO THE CAMERA SUBS AND FUNCTIONS
    '#######################################################################################################################
    Private Sub ComboBox_Devices_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Devices.DropDown
        'Update list of available devices when dropped down. If none are available, disable the Connect button.
        ComboBox_Devices.Items.Clear()
        ComboBox_Devices.Items.AddRange(cam.GetCaptureDevices())
        Button_Connect.Enabled = ComboBox_Devices.Items.Count > 0
        ' If nothing is selected, the first device is picked so Connect has a valid index.
        If ComboBox_Devices.SelectedIndex = -1 And ComboBox_Devices.Items.Count > 0 Then
            ComboBox_Devices.SelectedIndex = 0
        End If


    End Sub

    Private Sub Button_Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Connect.Click
        'Connect or disconnect when the button is clicked
        If ComboBox_FrameSize.Text = "" Then
            MessageBox.Show("Please select a frame size")
            Return
        End If
        ConnectToCamera()
    End Sub

    Public Sub ConnectToCamera()
        Try
            ' The counter alternates the button's meaning: 1 means connect, and 2 takes the Else
            ' branch, disconnects and resets to 0. A failed connect resets it to 0, so the next
            ' click connects again.
            camConnectToggle = camConnectToggle + 1

            Button_Connect.Text = "Connecting"

            ' The list index is cast straight to the enum. This is correct only while the list
            ' keeps GetNames order and the enum values run 0, 1, 2… with no gaps.
            Dim selectedFrameSize As DSCamCapture.FrameSizes = CType(ComboBox_FrameSize.SelectedIndex, DSCamCapture.FrameSizes)
            ' AndAlso connects only when the counter is 1, never on the disconnect click.
            If camConnectToggle = 1 AndAlso cam.ConnectToDevice(ComboBox_Devices.SelectedIndex, 5, PictureBox1.ClientSize, selectedFrameSize, PictureBox1.Handle) Then
                ' A device name containing "DF" takes the branch with gain, exposure and
                ' dark-frame controls; any other name takes the plain branch below.
                If ComboBox_Devices.Text.Contains("DF") = True Then
                    ' Interval is in milliseconds, so 10000 is 10 seconds.
                    TimerIdle.Interval = 10000
                    TimerIdle.Enabled = True
                    trackBarGain.Enabled = True
                    btnSet.Enabled = True
                    ckbxFullAuto.Enabled = True
                    checkBoxExposure.Enabled = True
                    checkBoxGain.Enabled = True

                    If ckbxFullAuto.Checked = True Then
                        ' Enable slider bars depending if full auto checkbox is cheched 
                        trackBarExposure.Enabled = False
                        trackBarGain.Enabled = False
                    Else
                        trackBarExposure.Enabled = True
                        trackBarGain.Enabled = True
                    End If

                    Form8.btnDarkFrame.Enabled = True
                    Form8.ckbxdark.Enabled = True
                    TISCamConnected = True
                    GetSetCameraSettings()
                    cam.Start()

                    Button_Connect.Text = "Disconnect"
                    If TISCamConnected = True And _gainValue.Value >= 1 Then
                        ' CInt rounds the camera's gain to the nearest whole value for the slider.
                        trackBarGain.Value = CInt(_gainValue.Value)
                    End If

                    NumericUpDown_Interval.Visible = False
                    Label4.Visible = False
                    ToolStripButtonSnapshot.Enabled = True

                    If topFolder <> "" Then
                        Button_StartSequence.Enabled = True
                        btnStop.Enabled = True
                    End If
                    ToolStripButtonprogSetting.Enabled = True

                    _colorSaturation.Value = Form13.TrackBarSaturation.Value
                    ComboBox_Devices.Enabled = False
                    ComboBox_FrameSize.Enabled = False

                End If
                ' end of camera canvas controls
                If ComboBox_Devices.Text.Contains("DF") = False Then
                    TISCamConnected = False
                    NumericUpDown_Interval.Visible = True
                    Label4.Visible = True
                    trackBarExposure.Enabled = False
                    trackBarGain.Enabled = False
                    checkBoxExposure.Enabled = False
                    checkBoxGain.Enabled = False
                    btnSet.Enabled = False
                    ' Dark-frame subtraction is turned off for non-DF devices, because its
                    ' controls are disabled for them.
                    Form8.ckbxdark.Checked = False
                    Form8.ckbxdark.Enabled = False

                    Form8.btnDarkFrame.Enabled = False
                    ckbxFullAuto.Checked = False
                    ckbxFullAuto.Enabled = False
                    Button_Snaphot.Enabled = True
                    ToolStripButtonSnapshot.Enabled = True
                    otherCamConnected = True
                    cam.Start()
                    Button_Connect.Text = "Disconnect"

                    Button_Snaphot.Visible = True
                    Button_StartSequence.Enabled = True
                    btnStop.Enabled = True
                    ComboBox_Devices.Enabled = False
                    ComboBox_FrameSize.Enabled = False
                End If

                ' Auto sequence starts only after a successful connect, never on the disconnect
                ' path.
                If ckbxAutoSeq.Checked = True Then

                    StartSequenceBoot()

                End If
            Else

                If camConnectToggle = 2 Then
                    camConnectToggle = 0
                    ' The camera is stopped and released, as the zoom preview does before it
                    ' reconnects, and neither camera counts as connected any more.
                    cam.Pause()
                    cam.Dispose()
                    TISCamConnected = False
                    otherCamConnected = False
                    Form8.btnDarkFrame.Enabled = False
                    TimerIdle.Enabled = False
                    Button_StartSequence.Enabled = False
                    Button_Connect.Text = "Connect"
                    Button_StartSequence.Text = "Start Sequence"
                    Timer_Sequence.Enabled = False
                    TimerSnap.Enabled = False
                    ComboBox_Devices.Enabled = True
                    ComboBox_FrameSize.Enabled = True
                End If
                ' A connect the device refused leaves the button ready to try again.
                If camConnectToggle = 1 Then camConnectToggle = 0 : Button_Connect.Text = "Connect"
                ' After a failed connect, the dark-frame button stays enabled while the DF flag is
                ' still set.
                If TISCamConnected = True Then
                    Form8.btnDarkFrame.Enabled = True
                End If
            End If

        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "Connect_to_Camera"
            WriteErrorLog()
            MessageBox.Show("Cannot connect to camera. Check USB cable.")
        End Try

    End Sub


End Class
