' Steers the camera's exposure and gain toward a target brightness, and wires the main window's
' menus, toolbar buttons and timers to settings windows, zoom, help, updating and shutdown.
' Autoexp reads the shared ADU_Average. It steps the exposure and gain trackbars, writes each
' change to the camera through GetSetCameraSettings, and then copies the camera's gain back into
' the gain trackbar and label. Two counters, each reset to zero once it reaches its limit, make
' the full-auto switch and the brightness correction run only on some calls. The zoom buttons step
' once per click, or repeat from timers while held, and scale the picture box from a base size
' captured after each resize. CloseProgram saves settings, stops timers, releases the camera,
' removes a temporary folder, cancels background workers and exits.
Imports System
Imports System.Drawing
Imports System.Deployment
Imports System.Deployment.Application
Imports TIS.Imaging
Imports System.IO
Imports System.Environment
Imports System.ComponentModel
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one step of brightness control. It leaves at once during the dark frame routine or with
    ''' no camera connected. It also leaves when the exposure trackbar is at 60 and the average is
    ''' under 41, so a dark scene at that exposure causes no further changes.
    ''' </summary>
    Sub Autoexp()
        If darkFrameRoutine = True Or TISCamConnected = False Then Exit Sub  'Skips this routine if we are in the dark frame routine.
        If trackBarExposure.Value = 60 And ADU_Average < 41 Then Exit Sub

        Try

            ' The user's gain setting is read on every call and acts as the ceiling for the gain
            ' ramp further down.
            usrGain = Form13.numUpDnGain.Value

            autoExpCounter = autoExpCounter + 1
            ' While the camera controls gain itself, its gain is capped here at 25.
            If (checkBoxGain.Checked = True And _gainValue.Value >= 25) Then
                _gainValue.Value = 25
            End If
            ' Runs on every third call, while the counter starts from zero.
            If autoExpCounter >= 3 Then 'Reset every 30 seconds
                autoExpCounter = 0
                ' In full auto, a bright scene (average 90 or more) with the exposure trackbar
                ' below 2 hands both exposure and gain back to the camera. Ticking the boxes also
                ' fires their CheckedChanged handlers, which push settings to the camera. The call
                ' then leaves, so no brightness stepping happens on this pass.
                If ckbxFullAuto.Checked = True And ADU_Average >= 90 And trackBarExposure.Value < 2 Then
                    checkBoxExposure.Checked = True
                    checkBoxGain.Checked = True
                    trackBarGain.Value = _gainValue.Value
                    lblGain.Text = _gainValue.Value.ToString + " db"
                    ' This flag is only set here, so the extra settings push and the counter value
                    ' of 16 happen the first time only.
                    If daytimeExpBoolean = False Then ' Set these values once
                        GetSetCameraSettings()
                        GetexpValueCounter = 16
                        daytimeExpBoolean = True
                    End If
                    Exit Sub
                End If
                ' Gain above 24 in full auto returns control to the trackbars. The camera's
                ' current gain and exposure are copied into them, so manual stepping starts from
                ' where the camera's own control left off.
                If (ckbxFullAuto.Checked = True) And _gainValue.Value > 24 Then
                    checkBoxExposure.Checked = False
                    checkBoxGain.Checked = False
                    lblGain.Text = _gainValue.Value.ToString + " db"
                    trackBarGain.Value = _gainValue.Value
                    trackBarExposure.Value = _exposureValue.Value
                End If

                GetSetCameraSettings()

            End If

            autoGainCounter = autoGainCounter + 1

            ' The brightness band is checked on every third call, counted separately from the
            ' block above.
            If autoGainCounter = 3 Then 'Reset every 30 seconds
                autoGainCounter = 0
                ' The target comes from the advanced settings form, plus or minus 15. With a
                ' target of 100, an average of 115 or more steps exposure down, an average below
                ' 85 steps it up, and 85 to 114 leaves it unchanged.
                ADURange = 15
                ' Too bright: the code takes steps of 5 from 20 upward and steps of 1 below that,
                ' but never goes below 1. Example: 22 becomes 17, then 16 on the next check. In
                ' the fine range the camera's own auto exposure is switched off.
                If ADU_Average >= Form13.NmUpDnADU.Value + ADURange And trackBarExposure.Value > trackBarExposure.Minimum Then

                    If trackBarExposure.Value >= 20 Then
                        trackBarExposure.Value = trackBarExposure.Value - 5
                        ' The gain string is converted back to an integer by Visual Basic's
                        ' implicit conversion.
                        trackBarGain.Value = _gainValue.Value.ToString
                        lblGain.Text = trackBarGain.Value.ToString() & " db"
                    Else
                        If trackBarExposure.Value > 1 Then
                            trackBarExposure.Value = trackBarExposure.Value - 1
                            trackBarGain.Value = _gainValue.Value.ToString
                            lblGain.Text = trackBarGain.Value.ToString() & " db"
                        End If
                        _exposureAuto.Switch = False
                    End If
                    GetSetCameraSettings()
                    trackBarGain.Value = _gainValue.Value.ToString
                    lblGain.Text = trackBarGain.Value.ToString() & " db"
                End If

                ' Too dark: the camera's auto exposure is switched off first, then the code steps
                ' by 5 from 25 upward and by 1 below. Example: 25 becomes 30, and 24 becomes 25.
                If ADU_Average < Form13.NmUpDnADU.Value - ADURange And trackBarExposure.Value < trackBarExposure.Maximum Then
                    _exposureAuto.Switch = False
                    If trackBarExposure.Value >= 25 Then
                        trackBarExposure.Value = trackBarExposure.Value + 5
                    Else
                        trackBarExposure.Value = trackBarExposure.Value + 1
                    End If

                    GetSetCameraSettings()
                    trackBarGain.Value = _gainValue.Value.ToString
                    lblGain.Text = trackBarGain.Value.ToString() & " db"
                End If

                ' At the shortest exposure the camera gain is forced to 2. The final lines of the
                ' block mirror it into the trackbar.
                If trackBarExposure.Value = 1 Then _gainValue.Value = 2

                ' Gain follows exposure. Below exposure 58, a gain under the user's ceiling is set
                ' to exposure plus 2. At exposure 60 it rises by 1 per check. Any overshoot is
                ' then clipped to the ceiling. Example: exposure 40, ceiling 30, gain 20 gives 42,
                ' which is clipped to 30.
                If trackBarExposure.Value > 1 Then
                    If trackBarGain.Value < usrGain And trackBarExposure.Value < 58 Then
                        trackBarGain.Value = trackBarExposure.Value + 2
                        lblGain.Text = trackBarGain.Value.ToString() & " db"
                    End If
                    If trackBarExposure.Value = 60 And trackBarGain.Value < usrGain Then
                        trackBarGain.Value = trackBarGain.Value + 1
                    End If
                    If trackBarGain.Value > usrGain Then
                        trackBarGain.Value = usrGain
                    End If


                    _gainValue.Value = trackBarGain.Value  'Sets gianValue = the current trackbarvalue.
                    GetSetCameraSettings()
                    trackBarGain.Value = _gainValue.Value.ToString
                    lblGain.Text = trackBarGain.Value.ToString() & " db"
                End If
                ' Mirrors the camera's gain even when no branch above changed anything.
                trackBarGain.Value = _gainValue.Value.ToString
                lblGain.Text = trackBarGain.Value.ToString() & " db"
            End If
        Catch ex As Exception
            ' Errors pass through the shared ErrorMessage and ErrorSub fields to WriteErrorLog, so
            ' a failed step only logs and the next call tries again.
            ErrorMessage = ex.ToString
            ErrorSub = "AutoExp"
            WriteErrorLog()
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same scheme, with these differences. There is no early exit at exposure 60, and no
    ''' gain cap at 25. Full auto chooses camera or manual control by the gain-24 threshold alone.
    ''' The band check runs every second call. The gain ramp runs only after an exposure step has
    ''' set autoExposeFlip, and it raises gain below 30 without clipping to the user ceiling.
    ''' </summary>
    Sub AutoExp_old()
        If darkFrameRoutine = True Or TISCamConnected = False Then Exit Sub   'Skips this routine if we are in the dark frame routine.

        Try
            usrGain = Form13.numUpDnGain.Value

            autoExpCounter = autoExpCounter + 1

            If autoExpCounter >= 3 Then 'Reset every 30 seconds

                autoExpCounter = 0


                If ckbxFullAuto.Checked = True And _gainValue.Value > 24 Then
                    checkBoxExposure.Checked = False
                    checkBoxGain.Checked = False
                    lblGain.Text = _gainValue.Value.ToString + " db"
                    trackBarGain.Value = _gainValue.Value
                End If

                ' Gain of 24 or less hands control back to the camera, whatever the brightness.
                If ckbxFullAuto.Checked = True And _gainValue.Value <= 24 Then
                    checkBoxExposure.Checked = True
                    checkBoxGain.Checked = True
                    trackBarGain.Value = _gainValue.Value
                    lblGain.Text = _gainValue.Value.ToString + " db"

                    If daytimeExpBoolean = False Then ' Set these values once
                        GetSetCameraSettings()
                        GetexpValueCounter = 16
                        daytimeExpBoolean = True
                    End If
                End If

                ' Settings are pushed on every third call, whichever branch ran.
                GetSetCameraSettings()

            End If

            autoGainCounter = autoGainCounter + 1

            If autoGainCounter = 2 Then 'Reset every 30 seconds

                autoGainCounter = 0

                ADURange = 15

                If ADU_Average >= Form13.NmUpDnADU.Value + ADURange And trackBarExposure.Value > trackBarExposure.Minimum Then

                    If trackBarExposure.Value >= 20 Then
                        trackBarExposure.Value = trackBarExposure.Value - 5
                        trackBarGain.Value = _gainValue.Value.ToString
                        lblGain.Text = trackBarGain.Value.ToString() & " db"
                    Else
                        If trackBarExposure.Value > 1 Then
                            trackBarExposure.Value = trackBarExposure.Value - 1
                            trackBarGain.Value = _gainValue.Value.ToString
                            lblGain.Text = trackBarGain.Value.ToString() & " db"
                        End If
                        _exposureAuto.Switch = False
                    End If
                    ' Marks that exposure moved, which allows the gain ramp below to run once.
                    autoExposeFlip = True

                    GetSetCameraSettings()
                    trackBarGain.Value = _gainValue.Value.ToString
                    lblGain.Text = trackBarGain.Value.ToString() & " db"
                End If

                If ADU_Average < Form13.NmUpDnADU.Value - ADURange And trackBarExposure.Value < trackBarExposure.Maximum Then
                    _exposureAuto.Switch = False
                    If trackBarExposure.Value >= 25 Then
                        trackBarExposure.Value = trackBarExposure.Value + 5
                    Else
                        trackBarExposure.Value = trackBarExposure.Value + 1
                    End If

                    autoExposeFlip = True
                    GetSetCameraSettings()
                    trackBarGain.Value = _gainValue.Value.ToString
                    lblGain.Text = trackBarGain.Value.ToString() & " db"
                End If

                If trackBarExposure.Value = 1 Then _gainValue.Value = 2

                If trackBarExposure.Value > 1 AndAlso autoExposeFlip = True Then
                    ' Example: exposure 40 and gain 20 give a gain of 42. Only the exposure-60
                    ' step below checks the user ceiling.
                    If trackBarGain.Value < 30 Then
                        trackBarGain.Value = trackBarExposure.Value + 2
                        lblGain.Text = trackBarGain.Value.ToString() & " db"
                    End If
                    If trackBarExposure.Value = 60 And trackBarGain.Value < usrGain Then
                        trackBarGain.Value = trackBarGain.Value + 1
                    End If

                    _gainValue.Value = trackBarGain.Value  'Sets gianValue = the current trackbarvalue.
                    GetSetCameraSettings()
                    trackBarGain.Value = _gainValue.Value.ToString
                    lblGain.Text = trackBarGain.Value.ToString() & " db"
                    ' Clearing the flag stops the ramp until the next exposure step.
                    autoExposeFlip = False
                End If
                trackBarGain.Value = _gainValue.Value.ToString
                lblGain.Text = trackBarGain.Value.ToString() & " db"
            End If
        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "AutoExp"
            WriteErrorLog()
        End Try

    End Sub

    ''' <summary>
    ''' This also fires when Autoexp changes the box in code, so each toggle pushes settings to the
    ''' camera.
    ''' </summary>
    Private Sub checkBoxExposure_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBoxExposure.CheckedChanged
        GetSetCameraSettings()
    End Sub

    Private Sub checkBoxGain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBoxGain.CheckedChanged
        GetSetCameraSettings()
    End Sub

    ''' <summary>
    ''' Checks for a deployment update only when the program runs as a network (ClickOnce)
    ''' deployment. Otherwise nothing happens and no message appears.
    ''' </summary>
    Private Sub InstallUpdateSyncWithInfo() 'Checks for update, if available? downloads it and reopens SkyEye2

        Try
            Dim info As UpdateCheckInfo = Nothing

            If (ApplicationDeployment.IsNetworkDeployed) Then
                Dim ad As ApplicationDeployment = ApplicationDeployment.CurrentDeployment

                Try
                    info = ad.CheckForDetailedUpdate()

                Catch dde As DeploymentDownloadException

                    Form5.Visible = True

                    ErrorMessage = dde.ToString
                    Exit Sub

                Catch ioe As InvalidOperationException
                    MessageBox.Show("This application cannot be updated. It is likely not a ClickOnce application. Error: " & ioe.Message)
                    Exit Sub
                End Try

                ' An optional update asks OK or Cancel first. A required update only informs the
                ' user, states the minimum version and goes ahead.
                If info.UpdateAvailable Then
                    Dim doUpdate As Boolean = True

                    If Not info.IsUpdateRequired Then
                        Dim dr = MessageBox.Show("An update is available. Would you like to update the application now?", "Update Available", MessageBoxButtons.OKCancel)

                        If Not (System.Windows.Forms.DialogResult.OK = dr) Then doUpdate = False
                    Else
                        ' Display a message that the app MUST reboot. Display the minimum required version.
                        MessageBox.Show("This application has detected a mandatory update from your current version to version " & info.MinimumRequiredVersion.ToString() & _
                            ". The application will now install the update and restart.", "Update Available", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    If doUpdate Then
                        Try

                            ' Update installs the new version, and Restart then closes this
                            ' instance and starts a new one.
                            ad.Update()
                            MessageBox.Show("The application has been upgraded, and will now restart.")
                            System.Windows.Forms.Application.Restart()

                        Catch dde As DeploymentDownloadException

                            Form5.Visible = True

                            ErrorMessage = dde.ToString
                            WriteErrorLog()

                            Exit Sub
                        End Try
                    End If
                End If

                ' Reached only when no update was offered, so the user gets a confirmation.
                If info.UpdateAvailable = False Then MessageBox.Show("Installed version is up to date.", "SkyEye2")
            End If
        Catch ex As Exception

            Form5.Visible = True

            ErrorMessage = ex.ToString
            ErrorSub = "InstallUpdateSyncWithInfo"
            WriteErrorLog()
            Exit Sub
        End Try

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        ' CloseProgram saves state and ends with Application.Exit itself.
        CloseProgram()
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub MovieSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub IndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Shows the About window on top, with the version from vers, and lets Form6 refresh its
    ''' fields.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Form6.Visible = True
        Form6.TopMost = True
        Form6.tboxAbout.Text = vbCrLf & "SkyEye 2 ver." & vers & vbCrLf & "© GallaVex 2020"
        Form6.RefreshValues()

    End Sub

    Private Sub ToolStripMenuItemProgramSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemProgramSettings.Click
        Program_Settings()

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' In full auto the trackbars are locked, so only Autoexp moves them. Unticking gives them back
    ''' to the user.
    ''' </summary>
    Private Sub ckbxFullAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbxFullAuto.Click
        If ckbxFullAuto.Checked = True Then

            trackBarExposure.Enabled = False
            trackBarGain.Enabled = False
        Else
            trackBarExposure.Enabled = True
            trackBarGain.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Forcing the average to 250 makes Autoexp treat the scene as bright. It also skips the dark
    ''' exit at exposure 60. In full auto with exposure below 2 it hands control to the camera;
    ''' otherwise, with any target under 235, the band check steps exposure down.
    ''' </summary>
    Private Sub TimerIdle_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIdle.Tick

        ADU_Average = 250
        Autoexp()

    End Sub

    Private Sub ToolStripMenuItemFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        FolderDialog()

    End Sub

    Private Sub ToolStripMenuItemAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAdvanced.Click
        Form13.EnableAdjustments()
        Form13.Visible = True
        Form13.TopMost = True

    End Sub


    Private Sub ToolStripButtonAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAdvanced.Click
        Form13.EnableAdjustments()
        Form13.Visible = True
        Form13.TopMost = True

    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        GetHelpGuide()
    End Sub

    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click
        GetHelpGuide()
    End Sub

    ''' <summary>
    ''' Opens the online help page through the shell's default handler. A Win32Exception is shown
    ''' only for the one matching error code; other codes pass silently. Any other exception is
    ''' shown.
    ''' </summary>
    Sub GetHelpGuide()
        Try
            System.Diagnostics.Process.Start("http://gallavex.com/skyeye2_help/Introduction.html")
        Catch ex As System.ComponentModel.Win32Exception
            If ex.ErrorCode = -2147467259 Then MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub Form1_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' The panel's size after a resize becomes the base size that every zoom step scales from.
        picBoxDefault = Panel1.Size
    End Sub

    Private Sub ToolStripButtonZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZoomIn.Click
        ZoomIn()
    End Sub

    ''' <summary>
    ''' zoomFactor counts tenths added to the base size, from 0 to 120. Example: a base of 640 by
    ''' 480 with factor 4 gives a multiplier of 1.4, so 896 by 672, and the box shows 40%. The
    ''' largest size is 13 times the base.
    ''' </summary>
    Sub ZoomIn()

        ' Undocking lets the picture box grow beyond the panel, so the panel can show the enlarged
        ' image.
        PictureBox2.Dock = DockStyle.None
        PictureBox2.SizeMode = PictureBoxSizeMode.Zoom

        If zoomFactor < 120 Then
            zoomFactor = zoomFactor + 1

            ToolStripTextBoxZoomRatio.Text = " " & zoomFactor * 10 & "%"

            PictureBox2.Width = picBoxDefault.Width * ((zoomFactor / 10) + 1)
            PictureBox2.Height = picBoxDefault.Height * ((zoomFactor / 10) + 1)
            PictureBox2.Refresh()
            ' Zoom mode is used during the resize, then StretchImage fills the new size.
            PictureBox2.SizeMode = PictureBoxSizeMode.StretchImage
        End If

    End Sub

    Private Sub ToolStripButtonZoomIn_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButtonZoomIn.MouseDown
        ' While the button is held, the timer repeats the zoom every 200 ms. The Click fired on
        ' release adds one more step.
        TimerZoomIn.Interval = 200
        TimerZoomIn.Enabled = True

    End Sub

    Private Sub ToolStripButtonZoomIn_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButtonZoomIn.MouseUp
        TimerZoomIn.Enabled = False

    End Sub

    Private Sub TimerZoomIn_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerZoomIn.Tick
        ZoomIn()
    End Sub

    Private Sub ToolStripButtonZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZoomOut.Click
        ZoomOut()
    End Sub

    ''' <summary>
    ''' Steps down while the factor is at least 1. When the factor reaches 0, the exact base size is
    ''' restored, so earlier rounding of the width and height leaves no trace. The box stays
    ''' undocked.
    ''' </summary>
    Sub ZoomOut()

        PictureBox2.SizeMode = PictureBoxSizeMode.Zoom

        If zoomFactor >= 1 Then
            zoomFactor = zoomFactor - 1

            ToolStripTextBoxZoomRatio.Text = " " & zoomFactor * 10 & "%"

            PictureBox2.Width = picBoxDefault.Width * ((zoomFactor / 10) + 1)
            PictureBox2.Height = picBoxDefault.Height * ((zoomFactor / 10) + 1)
            If zoomFactor = 0 Then PictureBox2.Size = picBoxDefault
            PictureBox2.Refresh()
            PictureBox2.SizeMode = PictureBoxSizeMode.StretchImage
        End If
    End Sub

    Private Sub ToolStripButtonZoomOut_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButtonZoomOut.MouseDown
        TimerZoomOut.Interval = 200
        TimerZoomOut.Enabled = True

    End Sub

    Private Sub ToolStripButtonZoomOut_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButtonZoomOut.MouseUp
        TimerZoomOut.Enabled = False

    End Sub

    Private Sub TimerZoomOut_Tick(sender As Object, e As EventArgs) Handles TimerZoomOut.Tick
        ZoomOut()
    End Sub

    Private Sub ToolStripButtonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonReset.Click
        ' Setting the factor to 1 makes the single ZoomOut step land on 0, which restores the base
        ' size from any zoom level.
        zoomFactor = 1
        ZoomOut()

    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        FolderDialog()
    End Sub

    ''' <summary>
    ''' Capture is paused while the device settings dialog is open and started again afterwards. The
    ''' About window is hidden first so it cannot cover the dialog.
    ''' </summary>
    Sub TIScameraSettings()
        cam.Pause()
        Form6.Visible = False
        IcImagingControl1.ShowDeviceSettingsDialog()
        cam.Start()

    End Sub

    Private Sub ToolStripButtonSnapshot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSnapshot.Click
        StartSequenceBoot()

    End Sub


    Private Sub ToolStripButtonprogSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonprogSetting.Click
        Program_Settings()

    End Sub

    ''' <summary>
    ''' Opens the program settings and has that form recompute its sunset-based times before the
    ''' user edits them.
    ''' </summary>
    Sub Program_Settings()
        Try
            Form8.Visible = True
            Form8.CalcSunset()
            Form8.AdjustedTimes()
        Catch ex As Exception
            ErrorMessage = ex.ToString
            WriteErrorLog()
        End Try
    End Sub


    Private Sub ToolStripButtonVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItemViewer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemViewer.Click
        ' Form7 is prepared with Start before it becomes visible, both from the menu and from the
        ' toolbar.
        Form7.Start()
        Form7.Visible = True

    End Sub

    Private Sub ToolStripButtonViewer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonViewer.Click
        Form7.Start()
        Form7.Visible = True

    End Sub


    Private Sub SaveToolStripButton_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.MouseEnter
        Try
            ' One ToolTip is created on first hover and reused.
            If tooltip2 Is Nothing Then tooltip2 = New ToolTip()

            tooltip2.IsBalloon = False
            tooltip2.InitialDelay = 75

            If FileFolderName <> "" Then
                ' The tip is shown 10 pixels left of the button's centre, 45 pixels down, for 5
                ' seconds. The same ToolTip serves every hover.
                tooltip2.Show(FileFolderName, ToolStrip1, New Point((SaveToolStripButton.Width / 2) - 20 + 10, 45), 5000)

            Else
                ' With no folder chosen yet, the tip asks for a save path.
                tooltip2.Show("Select path to save images folder.", ToolStrip1, New Point((SaveToolStripButton.Width / 2) - 20 + 10, 45), 5000)
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub SaveToolStripButton_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.MouseLeave
        ' Clears the tip as soon as the pointer leaves.
        tooltip2.RemoveAll()
    End Sub

    ''' <summary>
    ''' Looks through the installed image decoders for one whose FormatID matches the format's Guid.
    ''' The first match is returned, and Nothing is returned when there is none, so callers must
    ''' check the result.
    ''' </summary>
    Function GetEncoder(ByVal format As System.Drawing.Imaging.ImageFormat) As System.Drawing.Imaging.ImageCodecInfo

        Dim codecs As System.Drawing.Imaging.ImageCodecInfo() = System.Drawing.Imaging.ImageCodecInfo.GetImageDecoders()

        Dim codec As System.Drawing.Imaging.ImageCodecInfo
        For Each codec In codecs
            If codec.FormatID = format.Guid Then
                Return codec
            End If
        Next codec
        Return Nothing

    End Function 'GetEncoder

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Also reached from the Exit menu, which calls CloseProgram itself. CloseProgram ends in
        ' Application.Exit, which closes this form again: that second closing has already been done.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then CloseProgram()

    End Sub

    ''' <summary>
    ''' Runs in this order: save control choices, stop timers, release the camera, remove the
    ''' temporary image folder, cancel workers, save settings and exit. Each cleanup group has its
    ''' own Try, so a failure is logged without stopping the later steps.
    ''' </summary>
    Public Sub CloseProgram() 'Fires when program is exited
        My.Settings.camNameIndex = ComboBox_Devices.SelectedIndex
        My.Settings.camResIndex = ComboBox_FrameSize.SelectedIndex
        My.Settings.imageFileFolder = topFolder
        ' An empty server path box leaves the stored path unchanged.
        If Form8.ServerPathTextBox.Text <> "" Then My.Settings.targetpath_ = Form8.ServerPathTextBox.Text

        Timer_Sequence.Stop() 'Stops the sequence timer.
        TimerExposureProgressBar.Stop()

        ' The three schedule radio buttons are stored as three separate flags, so the settings
        ' form can restore whichever one was chosen.
        If Form8.rbtnDayandNight.Checked = True Then 'Rollback radiobutton gui settings from Form 8 after changes are made.
            My.Settings.rbtndaynight_ = True
        Else
            My.Settings.rbtndaynight_ = False
        End If

        If Form8.rbtnDaytime.Checked = True Then
            My.Settings.rBntDayOnly = True
        Else
            My.Settings.rBntDayOnly = False
        End If

        If Form8.rbtnNight.Checked = True Then
            My.Settings.rBtnNighttime = True
        Else
            My.Settings.rBtnNighttime = False
        End If

        TimerSnap.Enabled = False 'Set snapshot timer off.
        ' The camera is released before the connection flag is cleared, so the timers and Autoexp
        ' see no camera from this point on.
        cam.Dispose()
        If TISCamConnected = True Then TISCamConnected = False

        'Delete the sub folder containing the bmps.
        Try
            ' The working directory is moved to the image folder before deleting. The folder
            ' removed is SubFolder under the settings form's saved path, with everything in it.
            System.Environment.CurrentDirectory = FileFolderName
            If System.IO.Directory.Exists(Form8.SavedPath + "\SubFolder") Then
                My.Computer.FileSystem.DeleteDirectory(Form8.SavedPath + "\SubFolder", FileIO.DeleteDirectoryOption.DeleteAllContents)

            End If
        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "CloseProgram"
            WriteErrorLog()
        End Try

        Try

            ' CancelAsync only requests a stop. Each worker ends only when its own code checks
            ' CancellationPending, which may happen after exit has begun.
            If Form2.BackgroundWorkerIntervaUpload.IsBusy = True Then
                Form2.BackgroundWorkerIntervaUpload.CancelAsync()
            End If
            If Form8.BackgroundWorkerAnomaly.IsBusy = True Then
                Form8.BackgroundWorkerAnomaly.CancelAsync()
            End If
            If Form8.BackgroundWorkerInterval.IsBusy = True Then
                Form8.BackgroundWorkerInterval.CancelAsync()
            End If
            stopApp = False
        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "CloseProgram_CancelBackgroundWorkers"
            WriteErrorLog()

        End Try

        ' Settings are written before exit so that the values gathered above persist to the next
        ' start.
        My.Settings.Save()
        System.Windows.Forms.Application.Exit()

    End Sub

    Private Sub ToolStripButtonZoomPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonZoomPreview.Click
        ' The selected row of the frame-size combo box is cast straight to the enum, so the list
        ' order must match the enum order.
        Dim selectedFrameSize As DSCamCapture.FrameSizes = CType(ComboBox_FrameSize.SelectedIndex, DSCamCapture.FrameSizes)
        cam.Pause()
        ' The current connection is released first, so the same device can be reopened and render
        ' into Form14's picture box at that box's client size.
        cam.Dispose()
        Form14.Visible = True
        cam.ConnectToDevice(ComboBox_Devices.SelectedIndex, 5, Form14.PictureBox1.ClientSize, selectedFrameSize, Form14.PictureBox1.Handle)
        cam.Start()

    End Sub

    Private Sub ToolStripMenuItemUpdate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemUpdate.Click
        ' Runs the update check on request from the menu.
        InstallUpdateSyncWithInfo() 'Updating ClickOnce Deplyment Project 

    End Sub
End Class
