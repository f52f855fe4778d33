' Runs the form's timed capture cycle. A one-shot Timer_Sequence tick calls Save_Image, which
' writes the live frame to a numbered BMP and arms TimerSnapshotDelay. That tick reads the BMP
' back through GetADU or Dark_Frame_Subtract, which fill newBmap and the average label. Both then
' hand off to TextImage, which writes the JPEG, deletes a BMP and re-arms Timer_Sequence only
' while sequenceRunning holds. So the gap between frames is the timer interval plus processing
' time. All steps share PicNumber: Save_Image raises it first, so the JPEG uses PicNumber - 1 and
' the upload PicNumber - 2, while ChangeDate moves FileFolderName to each new day folder and
' resets the count.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button_StartSequence_Click(sender As System.Object, e As System.EventArgs) Handles Button_StartSequence.Click
        StartSequenceBoot()
    End Sub

    ''' <summary>
    ''' Resets the snapshot, idle and placeholder flags and runs DuskDawn at once. TimerDuskDawn
    ''' then repeats it every 60000 ms, one minute, before the capture timers start.
    ''' </summary>
    Sub StartSequenceBoot()
        isSnapshot = False
        idleMode = True
        placeholderUploaded = False
        DuskDawn()
        TimerDuskDawn.Interval = 60000
        TimerDuskDawn.Enabled = True
        StartSequence()
        ' Left enabled when StartSequence returned without starting (no folder yet), for a retry.
        If sequenceRunning Then Button_StartSequence.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns before sequenceRunning is set when no folder name exists yet, after opening the
    ''' folder dialog. When both camera flags are set, the otherCam block runs last and its interval
    ''' wins.
    ''' </summary>
    Sub StartSequence()
        Try
            If FileFolderName = "" Then MessageBox.Show("Please select a folder location to save the image files", "SkyEye 2", MessageBoxButtons.OK, MessageBoxIcon.Error) : FolderDialog() : Exit Sub
            TimerIdle.Enabled = False

            ' TextImage checks this flag before re-arming Timer_Sequence after each frame.
            sequenceRunning = True

            If Form8.ckbxintervalMovie.Checked = True Then
                ' The movie spin box is in minutes: 5 gives 5 × 60000 = 300000 ms.
                Form8.TimerIntervalMovie.Interval = Form8.MovieUpDnInterval.Value * 60000
                Form8.TimerIntervalMovie.Enabled = True
            End If

            If TISCamConnected = True Then
                myExposureValue = _exposureValue.Value
                ' The exposure is in seconds: 2.5 gives 2500 ms. Values below 0.001 s, which would
                ' give an interval under 1 ms, use 200 ms.
                If myExposureValue < 0.001 Then
                    Timer_Sequence.Interval = 200
                Else
                    Timer_Sequence.Interval = myExposureValue * 1000
                End If

                pBarCounter = 0
                TimerExposureProgressBar.Interval = 1000
                TimerExposureProgressBar.Enabled = True
            End If


            If otherCamConnected = True Then
                ' For other cameras the spin box gives seconds, so 30 gives 30000 ms. TimerSnap
                ' ticks each second to count down to the next frame.
                Timer_Sequence.Interval = Me.NumericUpDown_Interval.Value * 1000
                TimerSnap.Interval = 1000
                TimerSnap.Enabled = True
            End If

            Timer_Sequence.Enabled = True
        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "StartSequence"
            WriteErrorLog()
        End Try
    End Sub

    Private Sub btnStop_Click(sender As System.Object, e As System.EventArgs) Handles btnStop.Click
        StopSequence()
    End Sub

    ''' <summary>
    ''' Turns off the capture timers and clears the counters and countdown label. A frame already
    ''' past Save_Image still finishes, but TextImage then sees sequenceRunning False and leaves
    ''' Timer_Sequence off.
    ''' </summary>
    Sub StopSequence()
        Button_StartSequence.Text = "Start Sequence"
        Button_StartSequence.Enabled = True
        Timer_Sequence.Enabled = False
        TimerExposureProgressBar.Stop()

        progBarExposure.Value = 0
        Form8.TimerIntervalMovie.Enabled = False
        sequenceRunning = False
        TimerSnap.Enabled = False
        snapCounter = 0
        lblSnapTimer.Text = ""

    End Sub

    Private Sub PictureBox1_SizeChanged(sender As Object, e As System.EventArgs) Handles PictureBox1.SizeChanged
        ' Keeps the camera preview sized to the whole client area of PictureBox1.
        cam.ResizeWindow(0, 0, PictureBox1.ClientSize.Width, PictureBox1.ClientSize.Height)
    End Sub

    Private Sub cam_FrameSaved(ByVal capImage As Bitmap, ByVal imgPath As String) Handles cam.FrameSaved

    End Sub

    Private Sub Button_Snaphot_Click(sender As System.Object, e As System.EventArgs) Handles Button_Snaphot.Click
        SnapShot()
    End Sub

    ''' <summary>
    ''' Captures one frame outside the sequence. Unless a sequence is running, isSnapshot stops
    ''' TextImage from restarting Timer_Sequence for this frame; TextImage clears it again.
    ''' </summary>
    Sub SnapShot()

        Try
            isSnapshot = Not sequenceRunning
            ' With no top folder the dialog opens first. Save_Image tests topFolder again and
            ' takes no frame if it is still empty.
            If topFolder = "" Then FolderDialog() : FirstSnapshot = True : Button_StartSequence.Enabled = True
            Save_Image()
            Button_StartSequence.Enabled = True
        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "Snapshot"
            WriteErrorLog()
        End Try

    End Sub

    ''' <summary>
    ''' Counts seconds to the next frame for non-TIS cameras. With an interval of 10 and a counter
    ''' of 3 the label reads 7. At the interval the counter resets and the timer stops until
    ''' Timer_Sequence_Tick or TimerSnapshotDelay_Tick enables it again.
    ''' </summary>
    Private Sub TimerSnap_Tick(sender As System.Object, e As System.EventArgs) Handles TimerSnap.Tick
        Try
            If otherCamConnected Then
                snapCounter += 1
                Me.lblSnapTimer.Text = Me.NumericUpDown_Interval.Value - snapCounter.ToString & " sec(s) until next image"
                If snapCounter < 0 Then snapCounter = 0
                If snapCounter = Me.NumericUpDown_Interval.Value Then
                    snapCounter = 0
                    TimerSnap.Enabled = False
                End If
            End If
        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "TimerSnap"
            WriteErrorLog()
        End Try
    End Sub

    Private Sub Timer_Sequence_Tick(sender As System.Object, e As System.EventArgs) Handles Timer_Sequence.Tick

        Try
            If otherCamConnected = True Then
                TimerSnap.Interval = 1000
                TimerSnap.Enabled = True
            End If

            ' Stays off while the frame is saved and processed; TextImage turns it back on, so two
            ' frames never overlap.
            Timer_Sequence.Enabled = False

            ' For non-TIS cameras the bar restarts at 0; Save_Image then sets it to 10 and
            ' TextImage to 99.
            If TISCamConnected = False Then progBarExposure.Value = 0

            Save_Image()

            If Form2.HostConnected = True Then
                Try
                    ' Save_Image has already raised PicNumber, and the current JPEG gets PicNumber
                    ' - 1 only later. So at PicNumber 5 this names image 3.jpg, the last finished
                    ' one, while image 4.jpg is still pending.
                    FileUploadName = FileFolderName & ImageName & " " & (PicNumber - 2).ToString & ".jpg"
                Catch ex As Exception
                    ErrorSub = "Timer_Sequence_Tick"
                    ErrorMessage = ex.ToString
                    WriteErrorLog()
                End Try
                ' PicNumber above 1 means an earlier frame exists; the file must be on disk and
                ' uploads switched on in Form8.
                If PicNumber > 1 And Form2.HostConnected And My.Computer.FileSystem.FileExists(FileUploadName) And Form8.ckbxUploadOn.Checked = True Then
                    Form2.UploadFile = FileUploadName
                    Form2.TargetPath = Form8.ServerPathTextBox.Text

                    ' Waits, pumping window messages, until the previous upload worker is idle, so
                    ' one upload runs at a time; other timer ticks can run meanwhile.
                    Do While Form2.BackgroundWorkerIntervaUpload.IsBusy = True
                        Application.DoEvents()
                    Loop

                    Form2.UploadInterval()
                End If
            End If

        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "timerSequence"
            WriteErrorLog()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the live frame as image N.bmp with N the raised PicNumber, then arms
    ''' TimerSnapshotDelay, whose tick reads that file back; no processing happens here.
    ''' </summary>
    Sub Save_Image()
        Try

            If TISCamConnected Then
                progBarExposure.Maximum = _exposureValue.Value
            Else
                progBarExposure.Value = 10
            End If

            ' Auto-exposure runs before the frame is taken, only with the TIS camera and full-auto
            ' set.
            If ckbxFullAuto.Checked = True And TISCamConnected Then Autoexp()

            If topFolder = "" Then
                Timer_Sequence.Enabled = False
                Button_StartSequence.Text = "Start Sequence"
                MessageBox.Show("  Please specify folder location before proceeding.", "SkyEye 2", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                FolderDialog()
                ' Cancelled: no folder, so no frame is taken.
                If topFolder = "" Then Exit Sub
            End If

            If Not My.Computer.FileSystem.DirectoryExists(topFolder & "\" & dsDate & "\") Then My.Computer.FileSystem.CreateDirectory(topFolder & "\" & dsDate & "\")

            ImageName = "image"

            PicNumber += 1


            ' Shows PicNumber - 1, the number the frame's JPEG will carry; the BMP itself is
            ' numbered PicNumber.
            Label8.Text = "Frame Number: " & PicNumber - 1

            FullFileName = FileFolderName & "image " & PicNumber.ToString & ".bmp"

            cam.SaveCurrentFrame(FullFileName, Imaging.ImageFormat.Bmp)

            ' A TIS exposure of one second or less waits 1000 ms before the file is read; every
            ' other case waits 200 ms.
            If TISCamConnected And myExposureValue <= 1 Then
                TimerSnapshotDelay.Interval = 1000
            Else
                TimerSnapshotDelay.Interval = 200
            End If

            TimerSnapshotDelay.Enabled = True

        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "Save_Image"
            WriteErrorLog()
        End Try
    End Sub

    ''' <summary>
    ''' On a new date, points FileFolderName at a new folder under topFolder and restarts PicNumber
    ''' at 0, so the next frame is image 1.bmp and image 0.jpg. prevDate makes this block run once
    ''' per date change.
    ''' </summary>
    Public Sub ChangeDate()
        Try

            Dim dr As Boolean

            folderDaysCount = CInt(Form8.NmUpdDnRetainDays.Value)

            dsDate = Format(Now(), "MM-dd-yyyy")

            If Not prevDate = dsDate Then
                FileFolderName = topFolder & "\" & dsDate & "\"
                PicNumber = 0
                prevDate = Format(Now(), "MM-dd-yyyy")
                Form8.CalcSunset()
                dr = False
            End If

            ' Errors during cleanup are swallowed here without a log entry.
            Try

                ' The cleanup runs only when the short time string reads 12:01 AM, the minute after
                ' midnight, so it depends on the culture's short time format.
                If (Now.ToShortTimeString = "12:01 AM" And dr = False) Then

                    dr = True
                    ' Clears the movie flags so the coming night's movies can be made again.
                    Form8.anomalyMovieCompleted = False
                    nightTimeMovieComplete = False
                    makingAnomalyMovie = False

                    Dim Folders As String = topFolder
                    Dim dir As New DirectoryInfo(Folders)
                    Dim sdir As DirectoryInfo()
                    sdir = dir.GetDirectories
                    Dim di As DirectoryInfo

                    For Each di In sdir

                        ' Only subfolders with a hyphen, as the MM-dd-yyyy folders have, qualify,
                        ' and whole days count. With 7 retain days, a folder 8 days 2 hours old is
                        ' deleted with its files; one 7 days 23 hours old is kept.
                        If di.Name.Contains("-") And (Now - di.CreationTime).Days > folderDaysCount Then di.Delete(True)

                    Next di

                End If

            Catch ex As Exception

            End Try
        Catch ex As Exception

            ErrorMessage = ex.ToString
            ErrorSub = "ChangeDate"
            WriteErrorLog()
        End Try
    End Sub

    ''' <summary>
    ''' Runs once per saved frame. The two tests below are complementary, so exactly one of GetADU
    ''' or Dark_Frame_Subtract runs, each ending in TextImage unless it returns early.
    ''' </summary>
    Private Sub TimerSnapshotDelay_Tick(sender As System.Object, e As System.EventArgs) Handles TimerSnapshotDelay.Tick
        Try

            TimerSnapshotDelay.Enabled = False


            Form6.RefreshValues()

            If Form8.ckbxdark.Checked = True Then
                darkSubtractCheckBoxValue = True
            Else
                darkSubtractCheckBoxValue = False
            End If

            If darkSubtractCheckBoxValue = False Or trackBarExposure.Value < 10 Then GetADU()
            If darkSubtractCheckBoxValue = True And trackBarExposure.Value >= 10 Then Dark_Frame_Subtract()

            ' Restarts the countdown for other cameras once the frame is handed on.
            If otherCamConnected = True Then TimerSnap.Enabled = True

        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "TimerSnapshotDelay"
            WriteErrorLog()
        End Try
    End Sub

    ''' <summary>
    ''' Without a dark frame file, stops Timer_Sequence and returns before TextImage, so no further
    ''' frame is taken until the timer is enabled again.
    ''' </summary>
    Public Sub Dark_Frame_Subtract()

        Try

            If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyEye2\DarkFrame.bmp") = False And darkSubtractCheckBoxValue = True Then
                Timer_Sequence.Enabled = False

                MessageBox.Show("Please take a dark frame before continuing.", "SkyEye 2", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Exit Sub

            End If


            If darkFrameRoutine = True Then Exit Sub
            ' Pumps messages while the BMP is missing and stopApp is True; with stopApp False it
            ' returns without processing the frame or calling TextImage.
            Do While My.Computer.FileSystem.FileExists(FullFileName) = False And stopApp = True : Application.DoEvents() : Loop
            If stopApp = False Then Exit Sub

            ' Bitmap.FromFile keeps the BMP open until bmap is disposed, which TextImage does.
            If My.Computer.FileSystem.FileExists(FullFileName) Then bmap = Bitmap.FromFile(IO.Path.GetFullPath(FullFileName)) Else ErrorMessage = "bmap file not found" : WriteErrorLog() : Exit Sub

            If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyEye2\DarkFrame.bmp") Then
                DarkBitmap = New Bitmap(IO.Path.GetFullPath(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyEye2\DarkFrame.bmp"))
            End If

            'generate new ckmsBmap from Bitmap 1
            Dim cloneBitmap As Bitmap
            Dim bitmapRectangle As System.Drawing.Rectangle
            Dim bitmapLockData As Imaging.BitmapData
            Dim BitmapPtr As IntPtr
            Dim BitmapBytes As Integer
            Dim BitmapRGB() As Byte

            'generate a cloned bitmap from bitmap2
            Dim cloneDarkBitmap As Bitmap
            Dim bitmapDarkRectangle As System.Drawing.Rectangle
            Dim bitmapDarkLockData As Imaging.BitmapData
            Dim bitmapDarkPtr As IntPtr
            Dim bitmapDarkBytes As Integer
            Dim bitmapDarkRGB() As Byte

            'generate a clone new ckmBmap
            Dim clonenewBmap As Bitmap
            Dim newBmaprectangle As System.Drawing.Rectangle
            Dim newBmapLockData As Imaging.BitmapData
            Dim newBmapPtr As IntPtr
            Dim newBmapBytes As Integer
            Dim newBmapRGB() As Byte

            'generate clones of both bmaps
            cloneBitmap = New Bitmap(bmap)
            bitmapRectangle = New System.Drawing.Rectangle(0, 0, cloneBitmap.Width, cloneBitmap.Height)
            bitmapLockData = cloneBitmap.LockBits(bitmapRectangle, Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format24bppRgb)
            BitmapPtr = bitmapLockData.Scan0
            ' Counts absolute stride times height, so row padding is included: a 641-pixel row has
            ' 1923 colour bytes but a 1924-byte stride.
            BitmapBytes = Math.Abs(bitmapLockData.Stride) * cloneBitmap.Height
            ReDim BitmapRGB(BitmapBytes - 1)

            'generate a clone of bmap2
            cloneDarkBitmap = New Bitmap(DarkBitmap)
            bitmapDarkRectangle = New System.Drawing.Rectangle(0, 0, cloneDarkBitmap.Width, cloneDarkBitmap.Height)
            ' The loop indexes the dark bytes by the frame's positions, so the dark frame must
            ' hold at least as many bytes; otherwise the index error goes to the Catch.
            bitmapDarkLockData = cloneDarkBitmap.LockBits(bitmapDarkRectangle, Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format24bppRgb)
            bitmapDarkPtr = bitmapDarkLockData.Scan0
            bitmapDarkBytes = Math.Abs(bitmapDarkLockData.Stride) * cloneDarkBitmap.Height
            ReDim bitmapDarkRGB(bitmapDarkBytes - 1)


            'generate a clone newBitmap
            clonenewBmap = New Bitmap(bmap.Width, bmap.Height, Imaging.PixelFormat.Format24bppRgb)
            newBmaprectangle = New System.Drawing.Rectangle(0, 0, clonenewBmap.Width, clonenewBmap.Height)
            newBmapLockData = clonenewBmap.LockBits(newBmaprectangle, Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format24bppRgb)
            newBmapPtr = newBmapLockData.Scan0
            newBmapBytes = Math.Abs(newBmapLockData.Stride) * clonenewBmap.Height
            ReDim newBmapRGB(newBmapBytes - 1)

            'set new location and clone

            System.Runtime.InteropServices.Marshal.Copy(BitmapPtr, BitmapRGB, 0, BitmapBytes)
            System.Runtime.InteropServices.Marshal.Copy(bitmapDarkPtr, bitmapDarkRGB, 0, bitmapDarkBytes)


            Dim aduSum As Double
            Dim cnt As Integer
            PedestalValue = Form13.numUpDn_Pedestal.Value
            For cnt = 0 To BitmapRGB.Length - 1
                aduSum += BitmapRGB(cnt)
                If TISCamConnected Then
                    ' Not a subtraction: wherever the dark frame byte exceeds the pedestal, the
                    ' output byte is copied from the output byte just before it. With a pedestal
                    ' of 20, dark bytes of 21 and up trigger the copy. The first byte has none
                    ' before it and passes unchanged, as do all bytes without a TIS camera.
                    If bitmapDarkRGB(cnt) >= PedestalValue + 1 And cnt > 0 Then
                        newBmapRGB(cnt) = newBmapRGB(cnt - 1)
                    Else
                        newBmapRGB(cnt) = BitmapRGB(cnt)
                    End If
                Else
                    newBmapRGB(cnt) = BitmapRGB(cnt)
                End If
            Next

            ' Dividing by length / 3 and then by 3 gives the mean of all bytes, padding included:
            ' 6 bytes summing 600 give 600 / 2 / 3 = 100.
            ADU_Average = Math.Round(aduSum / (BitmapRGB.Length / 3) / 3)
            Me.Label9.Text = "*APV: " & ADU_Average

            'recopy new bitmap back to original pointer
            System.Runtime.InteropServices.Marshal.Copy(BitmapRGB, 0, BitmapPtr, BitmapBytes)
            System.Runtime.InteropServices.Marshal.Copy(newBmapRGB, 0, newBmapPtr, newBmapBytes)
            'unlock the bits for all bmaps
            cloneBitmap.UnlockBits(bitmapLockData)
            cloneDarkBitmap.UnlockBits(bitmapDarkLockData)
            clonenewBmap.UnlockBits(newBmapLockData)

            ' newBmap is the state TextImage reads, so this clone is kept, not disposed.
            newBmap = clonenewBmap

            cloneDarkBitmap.Dispose()
            ' Releases the dark frame file, which is read anew for every frame.
            DarkBitmap.Dispose()
            cloneBitmap.Dispose()
            GC.Collect()
        Catch ex As Exception
            ErrorSub = "DarkFrameSubtract"
            ErrorMessage = ex.ToString
            WriteErrorLog()
        End Try
        ' Runs after a caught error too, working on whatever newBmap held before.
        TextImage()


    End Sub

    ''' <summary>
    ''' Same path as Dark_Frame_Subtract without a dark frame. Bytes are copied unchanged into a new
    ''' 24-bit newBmap, and the "APV= " prefix, unlike "*APV: ", shows which path ran.
    ''' </summary>
    Public Sub GetADU()
        Try

            Do While My.Computer.FileSystem.FileExists(FullFileName) = False And stopApp = True : Application.DoEvents() : Loop

            If stopApp = False Then Exit Sub

            If My.Computer.FileSystem.FileExists(FullFileName) Then bmap = Bitmap.FromFile(IO.Path.GetFullPath(FullFileName)) Else ErrorMessage = "bmap file not found" : WriteErrorLog() : Exit Sub

            'generate new ckmsBmap from Bitmap 1
            Dim cloneBitmap As Bitmap
            Dim bitmapRectangle As System.Drawing.Rectangle
            Dim bitmapLockData As Imaging.BitmapData
            Dim BitmapPtr As IntPtr
            Dim BitmapBytes As Integer
            Dim BitmapRGB() As Byte

            'generate a clone new ckmBmap
            Dim clonenewBmap As Bitmap
            Dim newBmaprectangle As System.Drawing.Rectangle
            Dim newBmapLockData As Imaging.BitmapData
            Dim newBmapPtr As IntPtr
            Dim newBmapBytes As Integer
            Dim newBmapRGB() As Byte

            'generate clones of both bmaps
            cloneBitmap = New Bitmap(bmap)
            bitmapRectangle = New System.Drawing.Rectangle(0, 0, cloneBitmap.Width, cloneBitmap.Height)
            bitmapLockData = cloneBitmap.LockBits(bitmapRectangle, Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format24bppRgb)
            BitmapPtr = bitmapLockData.Scan0
            BitmapBytes = Math.Abs(bitmapLockData.Stride) * cloneBitmap.Height
            ReDim BitmapRGB(BitmapBytes - 1)

            'generate a clone newBitmap
            clonenewBmap = New Bitmap(bmap.Width, bmap.Height, Imaging.PixelFormat.Format24bppRgb)
            newBmaprectangle = New System.Drawing.Rectangle(0, 0, clonenewBmap.Width, clonenewBmap.Height)
            newBmapLockData = clonenewBmap.LockBits(newBmaprectangle, Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format24bppRgb)
            newBmapPtr = newBmapLockData.Scan0
            newBmapBytes = Math.Abs(newBmapLockData.Stride) * clonenewBmap.Height
            ReDim newBmapRGB(newBmapBytes - 1)

            'set new location and clone

            System.Runtime.InteropServices.Marshal.Copy(BitmapPtr, BitmapRGB, 0, BitmapBytes)

            Dim aduSum As Double
            Dim cnt As Integer
            For cnt = 0 To BitmapRGB.Length - 1
                aduSum += BitmapRGB(cnt)
                newBmapRGB(cnt) = BitmapRGB(cnt)
            Next

            ADU_Average = Math.Round(aduSum / (BitmapRGB.Length / 3) / 3)
            Me.Label9.Text = "APV= " & ADU_Average

            'recopy new bitmap back to original pointer
            System.Runtime.InteropServices.Marshal.Copy(BitmapRGB, 0, BitmapPtr, BitmapBytes)
            System.Runtime.InteropServices.Marshal.Copy(newBmapRGB, 0, newBmapPtr, newBmapBytes)
            'unlock the bits for all bmaps
            cloneBitmap.UnlockBits(bitmapLockData)
            clonenewBmap.UnlockBits(newBmapLockData)

            newBmap = clonenewBmap
            cloneBitmap.Dispose()

        Catch ex As Exception
            ErrorSub = "GetADU"
            ErrorMessage = ex.ToString
            WriteErrorLog()
        End Try
        GC.Collect()
        TextImage()

    End Sub

    Private Sub BackgroundWorkerImageProcess_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerImageProcess.DoWork


    End Sub

    Private Sub BackgroundWorkerImageProcess_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerImageProcess.RunWorkerCompleted

    End Sub

    ''' <summary>
    ''' Draws the overlay on a copy of newBmap and saves it as image N.jpg with N = PicNumber - 1,
    ''' at Form13's quality. It shows the JPEG in PictureBox2, deletes the matching BMP and re-arms
    ''' the sequence.
    ''' </summary>
    Public Sub TextImage()

        Try

            If darkFrameRoutine = True Then Exit Sub

            ' Using disposes the overlaid copy; newBmap itself keeps no text.
            Using gBmap As Bitmap = New Bitmap(newBmap)

                bitMapWidth = newBmap.Width
                bitmapHeight = newBmap.Height


                TextOnImage(gBmap)

                Dim qualityParam As New Imaging.EncoderParameter(myEncoder, Convert.ToInt64(Form13.nmUpDnJpeg.Value))

                myEncoderParameters.Param(0) = qualityParam

                gBmap.Save(IO.Path.GetFullPath(FileFolderName & "\" & ImageName & " " & (PicNumber - 1).ToString & ".jpg"), jpgEncoder, myEncoderParameters)


                If My.Computer.FileSystem.FileExists(FileFolderName & "\" & ImageName & " " & (PicNumber - 1).ToString & ".jpg") Then : PictureBox2.Refresh()
                    PictureBox2.Load(IO.Path.GetFullPath(FileFolderName & "\" & ImageName & " " & (PicNumber - 1).ToString & ".jpg"))
                End If
            End Using

            ' Releases the BMP opened by GetADU or Dark_Frame_Subtract so the file can be deleted
            ' on the next frame.
            bmap.Dispose()

        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "TextImage"
            WriteErrorLog()
            If bmap IsNot Nothing Then bmap.Dispose()
        End Try

        GC.Collect()

        Try

            If TISCamConnected = False Then progBarExposure.Value = 99

        Catch ex As Exception

        End Try

        ' Fires 500 ms after every frame, whatever the camera.
        TimerExposureBarDelay.Interval = 500
        TimerExposureBarDelay.Enabled = True

        Try

            ' At PicNumber 5 this removes image 4.bmp, left by the frame before, while image
            ' 5.bmp, just read, stays until the next frame.
            If My.Computer.FileSystem.FileExists(FileFolderName & "\" & ImageName & " " & (PicNumber - 1).ToString & ".bmp") Then My.Computer.FileSystem.DeleteFile(FileFolderName & "\" & ImageName & " " & (PicNumber - 1).ToString & ".bmp")
        Catch ex As Exception
            ErrorMessage = ex.ToString
            ErrorSub = "TextImage_pt2"
            WriteErrorLog()
        End Try

        ' Only a running sequence restarts its timer; a snapshot or a stopped sequence leaves it off.
        ' The snapshot flag holds for one frame, so a sequence running meanwhile goes on.
        If isSnapshot = False And sequenceRunning Then Timer_Sequence.Enabled = True
        isSnapshot = False

        ' Runs after every processed frame, snapshot or sequence alike.
        PauseMode()

    End Sub
End Class
