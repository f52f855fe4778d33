' Stamps each captured frame with time, date, frame number, average ADU and, for the TIS camera,
' exposure and gain. It also switches imaging between day and night windows, and pauses outside
' the chosen window, with a placeholder image uploaded while paused. It applies manual or
' automatic exposure and gain to the TIS camera, drives the exposure progress bar, and captures a
' 60-second dark frame whose average becomes the pedestal. Timers carry the control flow, and they
' share the fields dayTime, idleMode, placeholderUploaded, myExposureValue and PicNumber. Every
' error path sets ErrorMessage and usually ErrorSub before calling WriteErrorLog, which reads
' both.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.IO
Imports TIS.Imaging
Imports System.Threading
Imports AviFile
Imports Astronomy

Partial Public Class Form1
   Inherits System.Windows.Forms.Form

   ' TIS Cam Property items

   Sub TextOnImage(ByVal pict As Image)

      Dim strTime As String = Format(Now(), "hh:mm:ss tt")

      Dim strDate As String = Format(Now(), "MM/dd/yyyy")

      Try
         Dim fontsize As Integer
         ' The Select picks a size from the combo's index, but the assignment right after it
         ' replaces that size with the combo's text parsed as an integer, so the text decides;
         ' text that is not a number throws and is logged by the Catch.
         Select Case Form8.comboBxFont.SelectedIndex
            Case 0
               fontsize = 8
            Case 1
               fontsize = 10
            Case 2
               fontsize = 12
            Case 3
               fontsize = 18
            Case 4
               fontsize = 22
            Case 5
               fontsize = 24
            Case 6
               fontsize = 18
            Case 7
               fontsize = 28
            Case 8
               fontsize = 30
            Case 9
               fontsize = 34
            Case 10
               fontsize = 38
            Case 11
               fontsize = 40
            Case 12
               fontsize = 44
            Case 13
               fontsize = 48
            Case 14
               fontsize = 40
            Case Else
               fontsize = 40
         End Select
         fontsize = CInt(Form8.comboBxFont.Text)
         Dim myFont As New Font("Arial", fontsize)

         Dim dataSolidBrush As New SolidBrush(dsColor)
         ' The right column sits fontsize*8.8 pixels in from the right edge, with rows 1.4 font
         ' sizes apart; with fontsize 10 on a 1280x960 bitmap, frame is at (1192, 909), time at
         ' (1192, 923) and date at (1192, 937). bitMapWidth and bitmapHeight are shared fields, so
         ' they must match pict's size for the text to land inside it.
         Dim myPointFFrame As New PointF(bitMapWidth - fontsize * 8.8, bitmapHeight - fontsize * 5.1)
         Dim myPointDate As New Point(CInt(bitMapWidth - fontsize * 8.8), CInt(bitmapHeight - fontsize * 2.3))
         Dim myPointTime As New Point(CInt(bitMapWidth - fontsize * 8.8), CInt(bitmapHeight - fontsize * 3.7))

         ' The left column at x=10 uses the same three row offsets, so ADU, gain and exposure line
         ' up with frame, time and date.
         Dim myPointExp As New Point(10, CInt(bitmapHeight - fontsize * 2.3))
         Dim myPointGain As New Point(10, CInt(bitmapHeight - fontsize * 3.7))
         Dim myPointADU As New Point(10, CInt(bitmapHeight - fontsize * 5.1))

         ' Get Exposure & Gain to place on photo 
         Dim myExposureString As String = ""

         Dim myGainValue As String = ""

         ' _gainValue is read only for the TIS camera; for other cameras the gain string stays
         ' empty and is never drawn.
         If TISCamConnected Then myGainValue = _gainValue.Value.ToString

         ' Exposures under one second keep three decimals (0.0334 gives "0.033 sec."), and longer
         ' ones round to whole seconds (12.6 gives "13 sec.").
         If myExposureValue < 1 Then
            myExposureString = Math.Round(myExposureValue, 3).ToString & " sec."
         Else
            myExposureString = Math.Round(myExposureValue).ToString & " sec."
         End If

         Label11.Text = "Exposure= " & myExposureString

         Label12.Text = "Time: " & strTime

         ' Create graphics object for alteration.
         Using newGraphics As Graphics = Graphics.FromImage(pict)

            ' Draw string to screen.
            newGraphics.DrawString("Frame: " & PicNumber - 1, myFont, dataSolidBrush, myPointFFrame)
            ' The frame stamp above shows PicNumber - 1, because & binds looser than -, so the
            ' subtraction happens before the concatenation.
            newGraphics.DrawString(strDate, myFont, dataSolidBrush, myPointDate)
            newGraphics.DrawString(strTime, myFont, dataSolidBrush, myPointTime)

            ' The ADU line is drawn for any camera; the exposure and gain lines only for the TIS
            ' camera, the only path that has its VCD property values.
            newGraphics.DrawString("APV= " & ADU_Average, myFont, dataSolidBrush, myPointADU)
            If TISCamConnected Then
               newGraphics.DrawString("Exp.= " & myExposureString, myFont, dataSolidBrush, myPointExp)
            End If
            If TISCamConnected Then
               newGraphics.DrawString("Gain= " & myGainValue, myFont, dataSolidBrush, myPointGain)
            End If

         End Using
         ' Font and brush are created on every call, so they are released here once drawing is
         ' done.
         myFont.Dispose()
         dataSolidBrush.Dispose()
         Form6.lblADU.Text = ADU_Average.ToString

      Catch ex As Exception
         ErrorMessage = ex.ToString & " Form1 TextOnImage"
         WriteErrorLog()
      End Try

   End Sub

   ''' <summary>
   ''' Does nothing unless a camera is connected. When the current time is outside the chosen
   ''' window, it stops the sequence and exposure timers and sets idleMode. It then schedules a
   ''' placeholder upload 12 s later and, if a night movie is still pending, the anomaly movie 30 s
   ''' later. Inside the window it only relabels the button. idleMode = True is what later lets
   ''' DuskDawn restart the sequence.
   ''' </summary>
   Sub PauseMode()
      Try
         If TISCamConnected Or otherCamConnected Then
            ' started in daytime with night time option checked
            If Form8.rbtnNight.Checked = True And dayTime Then

               Timer_Sequence.Enabled = False
               TimerExposureProgressBar.Enabled = False
               sequenceRunning = False
               Button_StartSequence.Text = "Paused"
               progBarExposure.Value = 0

               TimerIdle.Interval = 6000
               TimerIdle.Enabled = True

               TimerPlaceHolderDelay.Interval = 12000  'To allow the webcam to finish last photo
               TimerPlaceHolderDelay.Enabled = True

               ' The interval movie timer on Form8 stays off for as long as imaging is paused.
               Form8.TimerIntervalMovie.Enabled = False
               ' if the movie from the previous day has not been completed, Run CreateAnomalyMovie
               If Form8.ckbxNightMovie.Checked And nightTimeMovieComplete = False Then
                  TimerAnomalyMovieCreateDelay.Interval = 30000
                  TimerAnomalyMovieCreateDelay.Enabled = True
               End If
               idleMode = True

            End If
            ' startup is in idlemode during the night, change button to start
            If Form8.rbtnNight.Checked = True And dayTime = False Then
               ' Night option at night: the sequence is not stopped here, only the button label is
               ' reset.
               Button_StartSequence.Text = "Start Sequence"
            End If

            ' started at night with daytime option checked
            If Form8.rbtnDaytime.Checked = True And dayTime = False Then

               Timer_Sequence.Enabled = False
               TimerExposureProgressBar.Enabled = False
               sequenceRunning = False
               Button_StartSequence.Text = "Paused"
               progBarExposure.Value = 0

               TimerIdle.Interval = 6000
               TimerIdle.Enabled = True

               TimerPlaceHolderDelay.Interval = 12000  'To allow the webcam to finish last photo
               TimerPlaceHolderDelay.Enabled = True

               Form8.TimerIntervalMovie.Enabled = False
               ' if the movie from the previous day has not been completed, Run CreateAnomalyMovie
               If Form8.ckbxNightMovie.Checked And nightTimeMovieComplete = False Then
                  TimerAnomalyMovieCreateDelay.Interval = 30000
                  TimerAnomalyMovieCreateDelay.Enabled = True
               End If
               TimerPlaceHolderDelay.Enabled = True
               idleMode = True
            End If
            ' startup is in daytime with daytime option checked, change button to start sequence
            If Form8.rbtnDaytime.Checked = True And dayTime = True Then
               ' Daytime option in daytime: as with night at night, only the label changes.
               Button_StartSequence.Text = "Start Sequence"
            End If
         End If

      Catch ex As Exception
         ErrorMessage = ex.ToString
         ErrorSub = "Pausemode"
         WriteErrorLog()
      End Try
   End Sub

   ''' <summary>
   ''' Each tick re-evaluates day or night, which may start the sequence, before ChangeDate runs.
   ''' </summary>
   Private Sub TimerDuskDawn_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDuskDawn.Tick

      DuskDawn()
      ChangeDate()
   End Sub

   Sub DuskDawn()
      Try
         ' The day window runs from sunrise minus the before-sunrise minutes to sunset plus the
         ' after-sunset minutes, both ends excluded. For example, sunrise 06:30 with 20 and sunset
         ' 19:45 with 15 give 06:10 to 20:00. The comparison uses full DateTime values, so sunRise
         ' and sunSet must carry today's date.
         If Now > Form8.sunRise.AddMinutes(-Form8.numUpDnBeforeSunrise.Value) And Now < Form8.sunSet.AddMinutes(Form8.nmUpDnAfterSunset.Value) Then
            dayTime = True
         Else
            dayTime = False
            ' Clearing the flag each night tick lets the next pause upload the placeholder again.
            placeholderUploaded = False
         End If

         'launch daytime program
         If dayTime = True AndAlso Form13.ckbxSunRise.Checked = True And sunriseScriptBoolean = False Then
            Process.Start(Form13.tboxSunRise.Text)
            sunriseScriptBoolean = True
            sunsetScriptBoolean = False
         End If
         'launch night time program
         If dayTime = False AndAlso Form13.ckbxSunSet.Checked = True And sunsetScriptBoolean = False Then
            Process.Start(Form13.txtbxSunset.Text)
            sunriseScriptBoolean = False
            sunsetScriptBoolean = True
         End If
      Catch ex As Exception
         ErrorMessage = ex.ToString
         ErrorSub = "DuskDawn-ProcessLaunch"
         WriteErrorLog()
      End Try

      ' This is a separate Try, so a failed script launch does not stop the imaging check below.
      Try
         ' Night time option and it is night, commence imaging

         If TISCamConnected Or otherCamConnected Then
            ' Clearing idleMode before StartSequence is what keeps later ticks in the same window
            ' from starting the sequence again.
            If Form8.rbtnNight.Checked = True And dayTime = False And idleMode = True Then
               idleMode = False
               StartSequence()
            End If

            ' Daytime option and it is day, commence imaging
            If TISCamConnected Or otherCamConnected Then
               If Form8.rbtnDaytime.Checked = True And dayTime = True And idleMode = True Then
                  idleMode = False
                  StartSequence()
               End If
            End If
         End If
      Catch ex As Exception
         ErrorMessage = ex.ToString
         ErrorSub = "DuskDawn"
         WriteErrorLog()
      End Try

   End Sub

   Private Sub TimerAnomalyMovieCreateDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAnomalyMovieCreateDelay.Tick
      ' Disabled first so the 30 s delay set in PauseMode fires only once.
      TimerAnomalyMovieCreateDelay.Enabled = False

      makingAnomalyMovie = True
      Form8.CreateAnomalyMovie()
   End Sub

   Private Sub TimerPlaceHolderDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPlaceHolderDelay.Tick
      ' One-shot as well; the upload is skipped if one already happened since the flag was last
      ' cleared.
      TimerPlaceHolderDelay.Enabled = False
      If placeholderUploaded = False Then
         UploadPlaceholder()
      End If
   End Sub

   ''' <summary>
   ''' A non-empty placeholder setting selects the user's image file, otherwise the built-in logo.
   ''' Both routines catch their own errors, so placeholderUploaded becomes True once either
   ''' returns.
   ''' </summary>
   Sub UploadPlaceholder()
      Try
         If My.Settings.placeholder <> "" Then
            UploadUserPlaceholder()
         Else
            UploadGenericPlaceholder()
         End If
         placeholderUploaded = True
      Catch ex As Exception
         ErrorMessage = ex.ToString
         ErrorSub = "UploadUserPlaceholder"
         WriteErrorLog()
      End Try
   End Sub

   Sub UploadUserPlaceholder()
      Try

         Dim stringPH As String = My.Settings.placeholder
         ' The user's image is re-saved as JPEG under the live image name in FileFolderName, shown
         ' in PictureBox2, and that path is handed to Form2 for upload.
         Dim BitmapPH As New Bitmap(stringPH)
         PictureBox2.Load(stringPH)
         Dim phFilename As String = FileFolderName & "\" & ImageName & ".jpg"

         BitmapPH.Save(IO.Path.GetFullPath(phFilename), System.Drawing.Imaging.ImageFormat.Jpeg)
         BitmapPH.Dispose()
         FileUploadName = phFilename
         Form2.UploadFile = FileUploadName
         Form2.TargetPath = Form8.ServerPathTextBox.Text

         ' Uploads only with a connected host and uploading enabled. The DoEvents loop waits until
         ' Form2's upload worker is idle before UploadInterval and keeps pumping messages, so
         ' other timer ticks can run in the meantime.
         If Form2.HostConnected = True And Form8.ckbxUploadOn.Checked = True Then

            Do While Form2.BackgroundWorkerIntervaUpload.IsBusy
               Application.DoEvents()
            Loop

            Form2.UploadInterval()
         End If

      Catch ex As Exception
         ErrorMessage = ex.ToString
         ErrorSub = "UploadUserPlaceholder"
         WriteErrorLog()

      End Try

   End Sub

   Sub UploadGenericPlaceholder()
      Try
         Dim logoBMP As Bitmap = My.Resources.SkyEyeII_logo_1
         ' The built-in logo is written as JPEG into Documents\Gallavex\SkyEye2; if that folder is
         ' missing, Save throws and the error is logged.
         logoBMP.Save(IO.Path.GetFullPath(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyEye2\SkyEyeII_logo_1.jpg"), System.Drawing.Imaging.ImageFormat.Jpeg)
         PictureBox2.Image = logoBMP
         Form2.UploadFile = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyEye2\SkyEyeII_logo_1.jpg"
         Form2.TargetPath = Form8.ServerPathTextBox.Text
         If Form2.HostConnected = True And Form8.ckbxUploadOn.Checked = True Then

            Do While Form2.BackgroundWorkerIntervaUpload.IsBusy
               Application.DoEvents()
            Loop

            Form2.UploadInterval()
         End If
      Catch ex As Exception
         ErrorMessage = ex.ToString
         ErrorSub = "UploadUserPlaceholder"
         WriteErrorLog()
      End Try
   End Sub

   Private Sub TimerExposureBarDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerExposureBarDelay.Tick
      ' One-shot that clears the progress bar only when the TIS camera is not connected.
      TimerExposureBarDelay.Enabled = False
      If TISCamConnected = False Then
         progBarExposure.Value = 0
      End If
   End Sub

   Private Sub TimerDeleteDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDeleteDelay.Tick
      TimerDeleteDelay.Enabled = False
      Try

         ' Deletes the BMP three frames behind the counter; with PicNumber 10 it removes
         ' "ImageName 7.bmp". Errors are swallowed, so a locked file simply stays.
         If My.Computer.FileSystem.FileExists(FileFolderName & "\" & ImageName & " " & (PicNumber - 3).ToString & ".bmp") Then
            My.Computer.FileSystem.DeleteFile(FileFolderName & "\" & ImageName & " " & (PicNumber - 3).ToString & ".bmp")
         End If

      Catch ex As Exception

      End Try

   End Sub

   Private Sub NumericUpDown_Interval_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown_Interval.ValueChanged
      Try
         If TISCamConnected = False Then
            ' Seconds become milliseconds, so 2.5 gives 2500. This only happens without the TIS
            ' camera. A value of 0 makes the Timer reject the interval, and that error is logged.
            Timer_Sequence.Interval = Convert.ToInt32(NumericUpDown_Interval.Value * 1000)
            TimerSnap.Interval = Convert.ToInt32(NumericUpDown_Interval.Value * 1000)
         End If
      Catch ex As Exception
         ErrorMessage = ex.ToString
         ErrorSub = "NumericUpDon_Interval_Value_Changed"
         WriteErrorLog()
      End Try
   End Sub

   ''' <summary>
   ''' Appends one timestamped entry built from ErrorMessage and ErrorSub, so callers set both
   ''' first. It then trims the file to its newest 100 lines. Its own errors are swallowed, so
   ''' logging never throws back into the caller.
   ''' </summary>
   Sub WriteErrorLog()
      Try
         Dim dateVariable As DateTime = DateTime.Now

         Dim timeString As String = dateVariable.ToString("h:mm:ss tt")

         '  Writing error log in separate file
         Dim filename As String = settingsFolder & "skyeye2_error.txt"

         ' WriteAllText with append True creates the file when it is missing; the two trailing
         ' vbCrLf leave a blank line between entries.
         My.Computer.FileSystem.WriteAllText(filename, dateVariable.ToString("MM-dd-yyyy") & " " & timeString & ": " & ErrorMessage & " in sub " & ErrorSub & vbCrLf & vbCrLf, True)


         If My.Computer.FileSystem.FileExists(filename) = True Then
            ' With 130 lines, RemoveRange(0, 30) drops the first 30. Since ex.ToString spans
            ' several lines, the trimmed file can begin partway through an entry.
            Dim countLines As Integer = System.IO.File.ReadAllLines(filename).Count ' counts the error lines in the file
            If countLines > 100 Then
               Dim logFile As List(Of String) = System.IO.File.ReadAllLines(filename).ToList ' copies the error lines to a list
               ' The oldest lines are removed down to 100, as each entry adds at least two.
               logFile.RemoveRange(0, countLines - 100) ' removes the lines past the newest 100
               System.IO.File.WriteAllLines(filename, logFile.ToArray) ' writes the newest 100 lines

            End If
         End If
      Catch ex As Exception

      End Try

   End Sub

   Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
   End Sub

   Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
   End Sub

   Private Sub trackBarExposure_Scroll(sender As System.Object, e As System.EventArgs) Handles trackBarExposure.Scroll
      Try
         ' While dragging, only the label follows the bar; the camera receives the value on
         ' MouseUp.
         lblExp.Text = trackBarExposure.Value
      Catch ex As Exception
         ErrorMessage = ex.ToString
         ErrorSub = "trackBarExposure_Scroll"
         WriteErrorLog()
      End Try
   End Sub

   Private Sub trackBarExposure_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles trackBarExposure.MouseUp

      GetSetCameraSettings()

   End Sub

   Private Sub trackBarGain_Scroll(sender As System.Object, e As System.EventArgs) Handles trackBarGain.Scroll
      ' Same as exposure: the label updates live and the camera is set on MouseUp.
      lblGain.Text = trackBarGain.Value & " db"

   End Sub

   Private Sub trackBarGain_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles trackBarGain.MouseUp
      GetSetCameraSettings()

   End Sub

   Private Sub btnSet_Click(sender As System.Object, e As System.EventArgs) Handles btnSet.Click
      GetSetCameraSettings()
   End Sub

   ''' <summary>
   ''' Only for the TIS camera: other cameras leave before anything is paused. It pauses the stream,
   ''' binds the selected device, and looks up the exposure, gain and saturation property handles.
   ''' It then applies auto or manual settings and restarts. The handles it stores in fields are the
   ''' ones TextOnImage and TakeDarkFrame later use.
   ''' </summary>
   Sub GetSetCameraSettings()
      ' need to pause the camera since settings cannot be changed on the fly
      Try
         If otherCamConnected Then
            Exit Sub
         End If

         cam.Pause()
         IcImagingControl1.Device = ComboBox_Devices.SelectedItem


         _exposureValue = IcImagingControl1.VCDPropertyItems.Find(Of TIS.Imaging.VCDAbsoluteValueProperty)(
             VCDGUIDs.VCDID_Exposure, VCDGUIDs.VCDElement_Value)

         _exposureAuto = IcImagingControl1.VCDPropertyItems.Find(Of TIS.Imaging.VCDSwitchProperty)(
                VCDGUIDs.VCDID_Exposure, VCDGUIDs.VCDElement_Auto)


         _gainValue = IcImagingControl1.VCDPropertyItems.Find(Of TIS.Imaging.VCDAbsoluteValueProperty)(
             VCDGUIDs.VCDID_Gain, VCDGUIDs.VCDElement_Value)

         _gainAuto = IcImagingControl1.VCDPropertyItems.Find(Of TIS.Imaging.VCDSwitchProperty)(
                VCDGUIDs.VCDID_Gain, VCDGUIDs.VCDElement_Auto)

         _colorSaturation = IcImagingControl1.VCDPropertyItems.Find(Of TIS.Imaging.VCDAbsoluteValueProperty)(
             VCDGUIDs.VCDID_Saturation, VCDGUIDs.VCDElement_Value)


         ' The serial number comes from the first listed device, which need not be the one just
         ' selected in the combo.
         camSerialNumber = IcImagingControl1.Devices(0).GetSerialNumber
         Form6.lblSerialNumber.Text = "0x" & camSerialNumber

         lblExp.Text = trackBarExposure.Value
         lblGain.Text = trackBarGain.Value.ToString & " db"

         'code for setting Exposure
         If checkBoxExposure.Checked = True Then
            ' With auto exposure, the camera's current value is read back and rounded to three
            ' decimals for the stamp, and the bar is parked at its minimum.
            _exposureAuto.Switch = True
            myExposureValue = Math.Round(_exposureValue.Value, 3)
            lblExp.Text = myExposureValue
            trackBarExposure.Value = trackBarExposure.Minimum
         Else
            _exposureAuto.Switch = False ' Automatic mode off if = false

         End If

         'code for setting Gain
         If checkBoxGain.Checked = True Then
            _gainAuto.Switch = True
            lblGain.Text = _gainValue.Value & " db"
            ' With auto gain, the bar follows the camera's gain but is held to at least 1, so a
            ' gain of 0.4 puts it at 1; a gain above the bar's Maximum would throw and be logged.
            If _gainValue.Value >= 1 Then
               trackBarGain.Value = _gainValue.Value
            Else
               trackBarGain.Value = 1
            End If
         Else
            _gainAuto.Switch = False
         End If

         If checkBoxExposure.Checked = False Then
            ' A bar at 0 leaves the camera's exposure as it was; any other value is written in
            ' whole seconds.
            If trackBarExposure.Value = 0 Then

            Else
               _exposureValue.Value = trackBarExposure.Value
            End If
            ' The manual exposure, as now set, is what the stamp and the progress bar show.
            myExposureValue = _exposureValue.Value

         End If

         If checkBoxGain.Checked = False Then
            _gainValue.Value = trackBarGain.Value
         End If

         ' In auto mode this label shows the bar, which mirrors the camera gain after the clamp to
         ' 1.
         LabelGain.Text = "Gain= " & trackBarGain.Value.ToString & " db"
      Catch ex As Exception
         ErrorMessage = ex.ToString
         ErrorSub = "GetSetCameraSettings"
         WriteErrorLog()
      End Try
      ' Kept outside the Try, so the stream resumes even when a lookup or assignment failed.
      cam.Start()
   End Sub

   Private Sub TimerExposureProgressBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerExposureProgressBar.Tick

      Try
         ' For the TIS camera, the counter climbs one step per tick and resets once it passes the
         ' exposure. With 3 s, the bar shows 1, 2, 3 and then 0. With 0.5 s, Maximum rounds to 0
         ' and every tick resets, so the bar stays at 0.
         If TISCamConnected = True Then
            progBarExposure.Maximum = Math.Round(myExposureValue)
            pBarCounter = pBarCounter + 1
            If pBarCounter <= myExposureValue Then
               progBarExposure.Value = pBarCounter

            Else
               pBarCounter = -1

               progBarExposure.Value = 0

               pBarCounter = 0
            End If
         End If

         If otherCamConnected Then
            ' For other cameras the counter only climbs, showing a running count; it is not reset
            ' here.
            pBarCounter = pBarCounter + 1

            lblSnapTimer.Text = pBarCounter.ToString
         End If

      Catch ex As Exception
         ErrorMessage = ex.ToString
         ErrorSub = "TimerExposureProgressBar"
         WriteErrorLog()
      End Try

   End Sub

   ''' <summary>
   ''' Asks the user to cover the lens, and anything but OK returns. It then forces saturation 100,
   ''' manual exposure and a 60-second exposure, and starts a 1-second timer whose handler saves the
   ''' frame after 60 ticks.
   ''' </summary>
   Sub TakeDarkFrame()

      Try
         Dim result As DialogResult = MessageBox.Show("Prepare to take dark frame by covering camera completely so that no light can enter the camera lens." & vbCrLf & _
            "Process will take approximately one minute to complete." & vbCrLf & _
            "When camera is completely covered, click the 'OK' button to start the process.", "SkyEye 2", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
         Select Case result
            Case DialogResult.OK
            Case DialogResult.Cancel
               Exit Sub
            Case Else
               Exit Sub
         End Select
         ' Saved so the tick handler can restore the user's saturation after the capture. The
         ' handles used here are the fields filled by an earlier GetSetCameraSettings.
         userSaturationValue = _colorSaturation.Value
         darkFrameRoutine = True
         cam.Pause()


         _colorSaturation.Value = 100

         _exposureAuto.Switch = False ' Set Exposure Auto off

         Form8.ckbxdark.Checked = False

         ' The camera, the shared exposure value and the bar all get 60, so the trackbar Maximum
         ' must allow 60.
         _exposureValue.Value = 60
         myExposureValue = 60
         trackBarExposure.Value = 60

         _gainValue.Value = 1
         ' GetSetCameraSettings below writes the bars back according to the auto checkboxes; with
         ' gain auto off, the camera ends with the bar's 24, not the 1 set just above.
         trackBarGain.Value = 24
         lblGain.Text = _gainValue.Value.ToString & " db"

         TimerDarkExposure.Interval = 1000
         TimerDarkExposure.Enabled = True
         GetSetCameraSettings()
         cam.Start()

      Catch ex As Exception
         ErrorMessage = ex.ToString
         ErrorSub = "btnDarkFrame_Click"
         WriteErrorLog()
      End Try
   End Sub

   Private Sub TimerDarkExposure_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDarkExposure.Tick
      Try
         ' The counter counts ticks of the 1000 ms timer, and the label counts down from 59 to 0.
         darkExposureCounter = darkExposureCounter + 1
         Form8.ProgressBarDark.Visible = True
         Form8.lblDarkSeconds.Text = (60 - darkExposureCounter) & " seconds remaining..."

         ' The bar value is written only up to 60.
         If darkExposureCounter <= 60 Then
            Form8.ProgressBarDark.Value = darkExposureCounter
         End If

         ' At tick 60, any old DarkFrame.bmp is deleted and replaced with the current frame. After
         ' that the timer, bar and counter are reset for the next run.
         If darkExposureCounter = 60 Then
            If My.Computer.FileSystem.FileExists(settingsFolder & "DarkFrame.bmp") Then
               My.Computer.FileSystem.DeleteFile(settingsFolder & "DarkFrame.bmp")
            End If

            cam.SaveCurrentFrame(settingsFolder & "DarkFrame.bmp", System.Drawing.Imaging.ImageFormat.Bmp)

            TimerDarkExposure.Enabled = False
            Form8.ProgressBarDark.Value = 0
            darkExposureCounter = 0
            Form8.lblDarkSeconds.Text = ""

            ' FullFileName is pointed at the new dark frame before GetADU, and the ADU_Average
            ' that follows is taken as the pedestal and shown on Form13 and Form6.
            FullFileName = settingsFolder & "DarkFrame.bmp"
            GetADU()
            PedestalValue = ADU_Average
            Form13.numUpDn_Pedestal.Value = PedestalValue.ToString
            Form6.lblPedestal.Text = PedestalValue.ToString  ' Writes pedestal info for error checking

            Form11.Visible = True
            Form11.TopMost = True
            Form8.ckbxdark.Checked = True
            Form8.ProgressBarDark.Visible = False

            darkFrameRoutine = False
            PictureBox2.Load(IO.Path.GetFullPath(settingsFolder & "DarkFrame.bmp"))


            ' The saturation saved before the capture is put back once the dark frame is stored.
            _colorSaturation.Value = userSaturationValue
         End If
      Catch ex As Exception
         ErrorMessage = ex.ToString
         ErrorSub = "TimerDarkExposure"
         WriteErrorLog()
      End Try
   End Sub

End Class
