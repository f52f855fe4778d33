' Views a numbered sequence of image frames, plays and steps through it, cuts a range of it into a
' video with mencoder, and scans it for spots that brighten between consecutive frames.
' FilenameParser is the hub: from a chosen file it derives the folder, the name prefix, the frame
' number and the extension, and every navigation, movie and scan routine rebuilds paths from those
' shared fields, so it must run before any of them. Timer1 drives playback, Timer2 repeats steps
' while a button is held, Timer3 and Timer4 bracket the blocking movie build, and the zoom timers
' repeat zoom steps. Detect walks frames forward, Detect_Anomaly compares each pair and
' Anomaly_Found marks and saves hits. Handlers report failures by setting Form1.ErrorMessage and
' Form1.ErrorSub and then calling Form1.WriteErrorLog, without rethrowing.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Public Class Form7

    ''' <summary>
    ''' Number of the frame on screen; paths are rebuilt as the folder, FilenameOnly, this number
    ''' and ImageFormatType, e.g. "image ", 12 and ".jpg" give "image 12.jpg".
    ''' </summary>
    Public Filenumber As Integer
    Public Framerate As Integer

    ''' <summary>
    ''' Full path of the current frame; handlers take its folder with GetDirectoryName before
    ''' building the next path.
    ''' </summary>
    Public PathString As String
    ''' <summary>
    ''' Play button state: 1 while playing, 2 when paused or finished, 0 after a manual step;
    ''' Play_Click adds one and wraps 3 to 1, so from 0 or 2 the next click plays.
    ''' </summary>
    Public ClickCount As Integer

    ''' <summary>
    ''' Timer2 steps shown since a step button went down, used to switch to the fast repeat rate.
    ''' </summary>
    Public TimerSpeed As Integer

    Public SavedPath As String
    Public StartFileNumber As Integer
    Public EndFileNumber As Integer
    Public FileCount As Integer
    ''' <summary>
    ''' Output extension for the movie; CodecType and LibraryType are spliced into the mencoder
    ''' command for the non-mp4 formats.
    ''' </summary>
    Public FormatType As String
    Public TempString As String
    Public FilenameOnly As String
    Public CharCount As Integer
    ''' <summary>
    ''' True makes Timer2 step forward, False backward.
    ''' </summary>
    Public FrameDirection As Boolean
    Public TextCount As Integer
    Public fps As Integer
    Public CodecType As String
    Public LibraryType As String

    ''' <summary>
    ''' One past the last frame number expected; set by FilenameParser and used as the stop for
    ''' playback, stepping and scanning.
    ''' </summary>
    Public MaxFileNumber As Integer


    Public current_bmap As Bitmap
    Public prev_bmap As Bitmap
    Public subcounter As Integer
    ''' <summary>
    ''' Set by Detect_Anomaly when a pixel passes the test and cleared by Anomaly_Found; Detect
    ''' stops stepping while it is True.
    ''' </summary>
    Public pixeldetected As Boolean
    Public exitWindow As Boolean
    Public pixel_x As Integer
    Public sensitivity As Integer
    ''' <summary>
    ''' Scan state: 1 scanning, 2 stop requested, by a second button click or by Detect_Anomaly
    ''' running out of frames, and 0 idle.
    ''' </summary>
    Public startButtontoggle As Integer
    Public remaining As Integer
    Public pixel_y As Integer
    Public newbmap As Bitmap
    Public PictureLocation As Point
    Public Magnitude As Single

    ''' <summary>
    ''' Count of frames saved in the current scan, which is also the number in the last saved file
    ''' name.
    ''' </summary>
    Public AnomalyFileNumber As Integer
    ''' <summary>
    ''' Detection button clicks counted modulo 3; Detect ends the scan when it reads 2.
    ''' </summary>
    Public scanPause As Integer
    Public MinFilenumber As Integer
    Public NewInstall As Boolean
    Public ImageFormatType As String


    Public ADU_Gross As Long
    Public ADU_Average As Integer
    ''' <summary>
    ''' Zoom steps of 10 percent above the default size, kept between 0 and 50.
    ''' </summary>
    Public zoomFactor As Integer
    Public bmap As Bitmap
    ''' <summary>
    ''' Size that zoom factors multiply, taken from PictureBox1 at start and from Panel4 after each
    ''' resize.
    ''' </summary>
    Public picBoxDefault As Size


    Public Sub Form7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Start()
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_Load"
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Opens "image 0.jpg" straight from Form1.FileFolderName when it exists, which needs that
    ''' folder string to end with a separator since it is joined without one; otherwise the user
    ''' picks a file. The picture box size is captured as the zoom baseline, and Framerate is read
    ''' so Play has an interval before the spinner is touched.
    ''' </summary>
    Public Sub Start()
        Try
            If My.Computer.FileSystem.FileExists(Form1.FileFolderName & "image 0.jpg") Then
                SavedPath = Form1.FileFolderName & "image 0.jpg"
                TempString = "image 0.jpg"
                ImageFormatType = ".jpg"
                FilenameParser()
            Else
                GetFilePath()
            End If
            picBoxDefault = PictureBox1.Size
            Framerate = Convert.ToInt32(NumericUpDown1.Value)

        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7.Start"
            Form1.WriteErrorLog()
        End Try
    End Sub
    Public Sub FIlePath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FIlePath.Click
        GetFilePath()
    End Sub
    ''' <summary>
    ''' Lets the user pick any frame of a sequence; the extension is taken from the last dot of the
    ''' bare name, e.g. "image 12.png" gives ".png". Cancelling leaves FileName empty, so
    ''' FilenameParser is skipped and the current sequence stays. A name with no dot makes
    ''' Substring(-1) throw, which ends in the error log.
    ''' </summary>
    Public Sub GetFilePath()

        Try
            OpenFileDialog1.Title = "Choose image folder and file"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "jpg files (*.jpg)|*.jpg|png files (*.png)|*.png|All files (*.*)|*.*"
            OpenFileDialog1.ShowDialog()
            SavedPath = OpenFileDialog1.FileName
            TempString = OpenFileDialog1.SafeFileName
            If TempString <> "" Then
                ImageFormatType = TempString.Substring(TempString.LastIndexOf("."))
            End If
            If SavedPath <> "" Then
                FilenameParser()
            End If
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7.GetFilePath"
            Form1.WriteErrorLog()
        End Try

    End Sub
    ''' <summary>
    ''' Splits TempString, the bare file name, into prefix and number and loads that frame. The
    ''' first loop reads the first run of digits: for "image 12.jpg" it skips letters while the
    ''' number is still 0, builds 1 then 12, and exits at the dot. Zeros leave the number 0 and do
    ''' not end the loop, so "image 0.jpg" yields 0. The second loop drops the extension and removes
    ''' every digit wherever it sits, giving the prefix "image ".
    ''' </summary>
    Public Sub FilenameParser()
        Dim SubChar As String
        Dim TempString2 As String
        Dim TextCount As Integer

        Try
            Filenumber = 0
            For CharCount As Integer = 0 To TempString.Length - 1
                If IsNumeric(TempString.Chars(CharCount)) Then
                    Filenumber = (Filenumber * 10) + Asc(TempString.Chars(CharCount)) - 48
                Else
                    If Filenumber <> 0 Then
                        Exit For
                    End If
                End If
            Next
            TempString2 = ""
            TempString = TempString.Remove(TempString.LastIndexOfAny(".".ToCharArray))
            TextCount = TempString.Length
            For CharCount As Integer = 0 To TextCount - 1
                SubChar = TempString.Substring(CharCount, 1)
                If IsNumeric(SubChar) Then
                    SubChar = ""
                End If
                TempString2 = TempString2 & SubChar
            Next
            FilenameOnly = TempString2
            ' The folder comes from SavedPath, not from TempString, so a caller may pass a full
            ' path whose name differs from TempString, as Detect does.
            Dim dir As String = System.IO.Path.GetDirectoryName(SavedPath)
            PathString = dir & "\" & FilenameOnly & Filenumber & ImageFormatType
            PictureBox1.Load(IO.Path.GetFullPath(PathString))
            FrameNumber.Text = "Frame Number: " & Filenumber & vbCr & File.GetLastWriteTime(PathString)

            Dim di As New IO.DirectoryInfo(dir)
            ' Counts every file with the same extension in the folder, whatever its prefix.
            Dim aryFi As IO.FileInfo() = di.GetFiles("*" & ImageFormatType, IO.SearchOption.TopDirectoryOnly)
            ' One past the last frame, counted from the one opened: frames 0 to 99 give 100, and
            ' frames 1 to 5 give 6. The range assumes contiguous numbering.
            MaxFileNumber = Filenumber + aryFi.Length
            ' The track bar spans from the opened frame to MaxFileNumber, and MinFilenumber
            ' remembers where playback restarts.
            TrackBar1.Minimum = Filenumber
            TrackBar1.Maximum = MaxFileNumber
            TrackBar1.Value = Filenumber
            MinFilenumber = Filenumber
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_FilenameParser"
            Form1.WriteErrorLog()
        End Try

    End Sub
    ''' <summary>
    ''' Toggles playback through ClickCount. The interval is 1000 / Framerate milliseconds, e.g. 10
    ''' fps gives 100 ms, so Framerate must be above 0. Nothing starts when the current frame is
    ''' already at or past MaxFileNumber.
    ''' </summary>
    Public Sub Play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Play.Click

        Try
            ClickCount = ClickCount + 1
            If ClickCount > 2 Then
                ClickCount = 1
            End If

            If ClickCount = 1 Then
                If Filenumber >= MaxFileNumber Then Exit Sub
                Timer1.Interval = 1000 / Framerate
                Timer1.Enabled = True
                Play.Text = "Pause"

            End If

            If ClickCount = 2 Then
                Timer1.Enabled = False
                Play.Text = "Play"
            End If

        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_Play_Click"
            Form1.WriteErrorLog()
        End Try
    End Sub

    ''' <summary>
    ''' Advances one frame per tick. With frames 0 to 99 and MaxFileNumber 100, the tick that
    ''' reaches 99 disables the timer and sets ClickCount to 2, so the next Play click plays again,
    ''' and frame 99 is still loaded and shown below.
    ''' </summary>
    Public Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            Dim dir As String = System.IO.Path.GetDirectoryName(PathString)
            Filenumber = Filenumber + 1
            PathString = dir & "\" & FilenameOnly & Filenumber & ImageFormatType

            If Filenumber >= MaxFileNumber - 1 Then
                Timer1.Enabled = False
                TrackBar1.Value = Filenumber

                PathString = dir & "\" & FilenameOnly & Filenumber & ImageFormatType
                Play.Text = "Play"
                ClickCount = 2
            End If

            PictureBox1.Load(IO.Path.GetFullPath(PathString))
            TrackBar1.Value = Filenumber
            FrameNumber.Text = "Frame Number: " & Filenumber & vbCr & File.GetLastWriteTime(PathString)
            ' At the end the last frame is shown with its number; Play then starts again from the first.
            If Not Timer1.Enabled Then Filenumber = MinFilenumber
        Catch ex As Exception
            ' A frame that is missing or unreadable stops the playback.
            Timer1.Enabled = False
            Play.Text = "Play"
            ClickCount = 0
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_Timer1_Tick"
            Form1.WriteErrorLog()
        End Try

    End Sub

    ''' <summary>
    ''' Jumps to the typed frame. Text that does not convert to a number fails the assignment and is
    ''' logged, and the box is then not cleared. For a number with no file a message appears first;
    ''' loading that path then fails and is logged, with Filenumber already set to the typed value.
    ''' </summary>
    Public Sub Go_To_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Go_To.Click

        Try
            Dim dir As String = System.IO.Path.GetDirectoryName(PathString)

            If TextBox1.Text = "" Then
                MessageBox.Show("Please enter frame number", "SkyEye Viewer")
            Else
                Filenumber = TextBox1.Text
                PathString = dir & "\" & FilenameOnly & Filenumber & ImageFormatType
                If Not File.Exists(PathString) Then
                    MessageBox.Show("Frame number " & TextBox1.Text & " is out of range.", "SkyEye Viewer")
                End If
                PictureBox1.Load(IO.Path.GetFullPath(PathString))
                ' Setting TrackBar1.Value outside its range throws, so a number past MaxFileNumber
                ' or below the opened frame is logged here even when its file exists.
                TrackBar1.Value = Filenumber
                FrameNumber.Text = "Frame Number: " & Filenumber & vbCr & File.GetLastWriteTime(PathString)

            End If
            TextBox1.Text = ""

        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Go_To_Click"
            Form1.WriteErrorLog()
        End Try

    End Sub
    ''' <summary>
    ''' Steps one frame forward and stops playback. Click arrives after MouseUp, so a short press
    ''' moves one frame here while a held press also gets the Timer2 repeats started in
    ''' Forward_Clic_On. Reaching MaxFileNumber leaves Filenumber there without loading anything;
    ''' after a loaded step, ClickCount 0 makes the next Play click start playback.
    ''' </summary>
    Public Sub Forward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Forward.Click
        Try
            Dim dir As String = System.IO.Path.GetDirectoryName(PathString)

            FrameDirection = True
            Timer1.Enabled = False
            Filenumber = Filenumber + 1
            PathString = dir & "\" & FilenameOnly & Filenumber & ImageFormatType

            If Filenumber >= MaxFileNumber Then
                Filenumber = MaxFileNumber
                Exit Sub
            End If

            PictureBox1.Load(IO.Path.GetFullPath(PathString))
            TrackBar1.Value = Filenumber
            FrameNumber.Text = "Frame Number: " & Filenumber & vbCr & File.GetLastWriteTime(PathString)
            Play.Text = "Play"
            ClickCount = 0
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_Forward_Click"
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Starts the hold-to-repeat stepper: the first Timer2 step comes 150 ms after the press, and
    ''' TimerSpeed restarts so the slow rate applies again.
    ''' </summary>
    Public Sub Forward_Clic_On(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Forward.MouseDown
        FrameDirection = True
        Timer2.Interval = 150
        Timer2.Enabled = True
        TimerSpeed = 0
    End Sub
    ''' <summary>
    ''' Releasing the button stops the repeat; the Click that follows still steps once more.
    ''' </summary>
    Public Sub Forward_Clic_Off(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Forward.MouseUp
        Timer2.Enabled = False
    End Sub
    ''' <summary>
    ''' Steps back only if the previous file exists; otherwise the number is restored, so stepping
    ''' back stops at the first frame on disk rather than at MinFilenumber.
    ''' </summary>
    Public Sub Backward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Backward.Click
        Dim dir As String

        Try
            dir = System.IO.Path.GetDirectoryName(PathString)
            FrameDirection = False
            Timer1.Enabled = False
            Filenumber = Filenumber - 1
            PathString = dir & "\" & FilenameOnly & Filenumber & ImageFormatType
            If File.Exists(PathString) = False Then
                Filenumber = Filenumber + 1
            Else
                PictureBox1.Load(IO.Path.GetFullPath(PathString))
                TrackBar1.Value = Filenumber
                FrameNumber.Text = "Frame Number: " & Filenumber & vbCr & File.GetLastWriteTime(PathString)
                Play.Text = "Play"
                ClickCount = 0
            End If

        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_Backward_Click"
            Form1.WriteErrorLog()
        End Try

    End Sub
    ''' <summary>
    ''' Same as Forward_Clic_On with the direction reversed.
    ''' </summary>
    Public Sub Backward_Clic_On(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Backward.MouseDown
        Try
            FrameDirection = False
            Timer2.Interval = 150
            Timer2.Enabled = True
            TimerSpeed = 0
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_Backward_Clic_On"
            Form1.WriteErrorLog()
        End Try

    End Sub
    Public Sub Backward_Click_off(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Backward.MouseUp
        Timer2.Enabled = False
    End Sub
    ''' <summary>
    ''' Steps in FrameDirection while a step button is held. A missing file undoes the step and
    ''' leaves the timer running until mouse up, so holding at either end of the sequence just does
    ''' nothing. Each shown frame adds to TimerSpeed; the 13th cuts the interval from 150 ms to 50
    ''' ms, so after about two seconds the stepping runs three times faster.
    ''' </summary>
    Public Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim dir As String
        Try
            dir = System.IO.Path.GetDirectoryName(PathString)
            If FrameDirection = True Then
                Filenumber = Filenumber + 1
            End If
            If FrameDirection = False Then
                Filenumber = Filenumber - 1
            End If
            PathString = dir & "\" & FilenameOnly & Filenumber & ImageFormatType
            If System.IO.File.Exists(PathString) = False Then
                If FrameDirection = True Then
                    Filenumber = Filenumber - 1
                End If
                If FrameDirection = False Then
                    Filenumber = Filenumber + 1
                End If
                Exit Sub
            End If
            PictureBox1.Load(IO.Path.GetFullPath(PathString))
            TrackBar1.Value = Filenumber
            FrameNumber.Text = "Frame Number: " & Filenumber & vbCr & File.GetLastWriteTime(PathString)
            TimerSpeed = TimerSpeed + 1
            If TimerSpeed > 12 Then
                Timer2.Interval = 50
            End If
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_Timer2_Tick"
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Changes the playback interval at once, even mid-playback; 30 fps gives 1000 / 30 = 33.3,
    ''' stored as 33 ms.
    ''' </summary>
    Public Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Framerate = Convert.ToInt32(NumericUpDown1.Value)
        Timer1.Interval = 1000 / Framerate
    End Sub

    ''' <summary>
    ''' Loads the frame at the slider position. The slider's top value is MaxFileNumber, one past
    ''' the last frame; at that value Filenumber is put back to the last frame and playback is
    ''' stopped with ClickCount 2, so Play starts again on the next click.
    ''' </summary>
    Public Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        Try
            Dim dir As String = System.IO.Path.GetDirectoryName(PathString)
            Filenumber = TrackBar1.Value
            PathString = dir & "\" & FilenameOnly & Filenumber & ImageFormatType
            PictureBox1.Load(IO.Path.GetFullPath(PathString))
            FrameNumber.Text = "Frame Number: " & Filenumber & vbCr & File.GetLastWriteTime(PathString)
            If Filenumber >= MaxFileNumber Then
                Filenumber = MaxFileNumber - 1
                Timer1.Enabled = False
                Play.Text = "Play"
                ClickCount = 2
                Exit Sub
            End If
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_Trackbar1_Scroll"
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Marks the first frame of the movie: the shown frame when the box is empty, else the typed
    ''' value. Val reads only the leading number, so "12abc" gives 12 and "abc" gives 0.
    ''' </summary>
    Public Sub StartFrame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartFrame.Click
        Try

            If TextBox1.Text = "" Then
                StartFileNumber = Filenumber
            Else
                StartFileNumber = Val(TextBox1.Text)
            End If
            TextBox1.Text = ""
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_StartFrame_Click"
            Form1.WriteErrorLog()
        End Try

    End Sub

    ''' <summary>
    ''' Marks the last movie frame in the same way as StartFrame_Click.
    ''' </summary>
    Public Sub EndFrame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndFrame.Click
        Try
            If TextBox1.Text = "" Then
                ' With the box empty, the end frame is the frame currently shown.
                EndFileNumber = Filenumber
            Else
                EndFileNumber = Val(TextBox1.Text)
            End If
            TextBox1.Text = ""
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_EndFrame_Click"
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Checks the range and shows "Processing..." before the slow build. For an Integer, Nothing is
    ''' 0, so an end frame of 0 reads as not set. Start equal to End passes and gives a one-frame
    ''' movie. The build runs from Timer3 100 ms later, which lets the label be painted before
    ''' Create_Movie blocks the UI thread.
    ''' </summary>
    Public Sub CreateMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateMovie.Click
        If EndFileNumber = Nothing Then
            MessageBox.Show("Click on 'End' button while desired ending frame is being displayed", "SkyEye Viewer")
            Exit Sub
        End If
        If StartFileNumber > EndFileNumber Then
            MessageBox.Show("End file number must be higher than start file number", "SkyEye Viewer")
            Exit Sub

        Else

            lblProcessing.Font = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Bold)
            lblProcessing.ForeColor = System.Drawing.Color.ForestGreen
            lblProcessing.Text = "Processing..."

            Timer3.Interval = 100
            Timer3.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' Disabled first so the build runs once per click.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
        Create_Movie()
    End Sub
    Private Sub Create_FPS_Up_Dn_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Create_FPS_Up_Dn.ValueChanged
        fps = Convert.ToInt32(Create_FPS_Up_Dn.Value)
    End Sub
    ''' <summary>
    ''' Maps the combo index to extension and mencoder fragments: 0 mp4, 1 wmv, 2 swf, 3 avi.
    ''' Create_Movie repeats this mapping, so the current index is used even if this event never
    ''' fired.
    ''' </summary>
    Public Sub MovieFormatComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovieFormatComboBox.SelectedIndexChanged

        If MovieFormatComboBox.SelectedIndex = 0 Then
            FormatType = "mp4"
            CodecType = " "
            LibraryType = " "
        End If
        If MovieFormatComboBox.SelectedIndex = 1 Then
            FormatType = "wmv"
            CodecType = " vcodec=wmv2:"
            LibraryType = " -of lavf "

        End If
        If MovieFormatComboBox.SelectedIndex = 2 Then
            FormatType = "swf"
            CodecType = " vcodec=flv:"
            LibraryType = " -of lavf "
        End If
        If MovieFormatComboBox.SelectedIndex = 3 Then
            FormatType = "avi"
            CodecType = " "
            LibraryType = " "
        End If
    End Sub


    Public Sub Create_Movie()
        Dim dir As String
        Dim VideoFileName As String
        Dim MyStartInfo As ProcessStartInfo
        Dim SB As StringBuilder
        Dim Str_Bilder As StringBuilder
        Try

            SB = New StringBuilder()
            dir = System.IO.Path.GetDirectoryName(PathString)
            System.IO.Directory.CreateDirectory(dir & "\SubFolder")

            FileCopy(Application.StartupPath & "\mencoder.exe", dir & "\SubFolder\mencoder.exe")
            For FileCount = StartFileNumber To EndFileNumber

                FileCopy(dir & "\" & FilenameOnly & FileCount & ImageFormatType, dir & "\SubFolder\" & FilenameOnly & FileCount & ImageFormatType)
            Next
            For FileCount = StartFileNumber To EndFileNumber
                SB.AppendLine(dir & "\" & FilenameOnly & FileCount & ImageFormatType)
            Next


            IO.File.WriteAllText(dir & "\SubFolder\list.txt", SB.ToString())
            ' The batch names list.txt and the output without a folder, so they resolve against
            ' this current directory, which cmd inherits.
            Environment.CurrentDirectory = dir & "\SubFolder"

            If MovieFormatComboBox.SelectedIndex = 0 Then
                FormatType = "mp4"
                CodecType = " "
                LibraryType = " "
            End If
            If MovieFormatComboBox.SelectedIndex = 1 Then
                FormatType = "wmv"
                CodecType = " vcodec=wmv2:"
                LibraryType = " -of lavf "

            End If
            If MovieFormatComboBox.SelectedIndex = 2 Then
                FormatType = "swf"
                CodecType = " vcodec=flv:"
                LibraryType = " -of lavf "
            End If
            If MovieFormatComboBox.SelectedIndex = 3 Then
                FormatType = "avi"
                CodecType = " "
                LibraryType = " "
            End If

            VideoFileName = "SkyeyeVideo"
            fps = Convert.ToInt32(Create_FPS_Up_Dn.Value)

            Str_Bilder = New StringBuilder()
            ' For mp4 the frames are scaled to 640x480 and encoded with x264 into an mp4
            ' container. The other formats use lavc, e.g. wmv gives "-ovc lavc -of lavf -lavcopts
            ' vcodec=wmv2:trell" and avi gives "-ovc lavc -lavcopts trell"; type= is the extension
            ' without its dot.
            If MovieFormatComboBox.SelectedIndex = 0 Then
                Str_Bilder.AppendLine("mencoder mf://@list.txt -mf fps=" & fps & " -o " & VideoFileName & "." & FormatType & " -vf scale=640:480,harddup -of lavf -lavfopts format=mp4 -ovc x264 -sws 9 -x264encopts nocabac:level_idc=30:bframes=0:bitrate=800:threads=auto:turbo=1:global_header:threads=auto:subq=2:frameref=2:partitions=all:trellis=1:chroma_me:me=umh")
            Else
                Str_Bilder.AppendLine("mencoder mf://@list.txt -mf w=650:h=489:fps=" & fps & ":type=" & ImageFormatType.TrimStart("."c) & " -ovc lavc" & LibraryType & "-lavcopts" & CodecType & "trell -oac copy -o SkyeyeVideo." & FormatType)
            End If

            ' xcopy puts the movie in the frame folder, /Y overwriting an earlier SkyeyeVideo of
            ' the same format, and del removes the copy in SubFolder.
            Str_Bilder.AppendLine("xcopy skyeyeVideo." & FormatType & " .. /Y")
            Str_Bilder.AppendLine("del skyeyeVideo." & FormatType)

            System.IO.File.WriteAllText(dir & "\SubFolder\mencoder2.bat", Str_Bilder.ToString())
            MyStartInfo = New ProcessStartInfo("cmd", "/c """ & dir & "\SubFolder\mencoder2.bat""")
            MyStartInfo.WindowStyle = ProcessWindowStyle.Hidden
            ' WaitForExit blocks the UI thread until the whole batch has finished.
            Process.Start(MyStartInfo).WaitForExit()

            Timer4.Interval = 1000
            Timer4.Enabled = True
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_CreateMovie"
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Removes everything Create_Movie put in SubFolder, then the folder itself; Directory.Delete
    ''' without the recursive flag throws unless the folder is empty. The current directory is moved
    ''' back to the frame folder first, since Windows does not delete a folder a process is using as
    ''' its current directory. Form12 is then shown on top.
    ''' </summary>
    Public Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick

        Try
            Timer4.Enabled = False
            Dim dir As String = System.IO.Path.GetDirectoryName(PathString)
            ' The frames copied for the movie. File.Delete does not throw for a name that does
            ' not exist.
            For FileCount = StartFileNumber To EndFileNumber

                File.Delete(dir & "\SubFolder\" & FilenameOnly & FileCount & ImageFormatType)
            Next
            File.Delete(dir & "\SubFolder\mencoder.exe")
            File.Delete(dir & "\SubFolder\mencoder2.bat")
            File.Delete(dir & "\SubFolder\list.txt")
            Environment.CurrentDirectory = dir
            System.IO.Directory.Delete(dir & "\SubFolder")
            lblProcessing.Text = ""

            Form12.TopMost = True
            Form12.Visible = True

        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_Timer4_Tick"
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Compares frame Filenumber + 1 with frame Filenumber. With no next frame the scan is told to
    ''' stop: Filenumber goes to MaxFileNumber and startButtontoggle to 2. With no previous frame
    ''' the next frame is compared with itself, which finds nothing for a sensitivity of 0 or more.
    ''' Hits go to pixeldetected, pixel_x and pixel_y, and a grey picture of the green channel goes
    ''' to newbmap.
    ''' </summary>
    Public Sub Detect_Anomaly()

        Dim dir As String
        Try
            dir = System.IO.Path.GetDirectoryName(PathString)
            If IO.File.Exists(dir & "\" & FilenameOnly & Filenumber + 1 & ImageFormatType) Then
                current_bmap = New Bitmap(IO.Path.GetFullPath(dir & "\" & FilenameOnly & Filenumber + 1 & ImageFormatType))
            Else
                Filenumber = MaxFileNumber
                startButtontoggle = 2
                Exit Sub
            End If
            If IO.File.Exists(dir & "\" & FilenameOnly & Filenumber & ImageFormatType) Then
                prev_bmap = New Bitmap(IO.Path.GetFullPath(dir & "\" & FilenameOnly & Filenumber & ImageFormatType))
            Else
                prev_bmap = New Bitmap(IO.Path.GetFullPath(dir & "\" & FilenameOnly & Filenumber + 1 & ImageFormatType))
            End If

            '===============================================================
            'Comparing current Bitmap with Previous Bitmap.
            Dim m As Bitmap = New Bitmap(current_bmap)
            Dim filterRectangle1 As Rectangle = New Rectangle(0, 0, m.Width, m.Height)

            ' LockBits converts both copies to 24 bits per pixel, so the byte layout is the same
            ' whatever the file format; Stride is the padded row length, 1920 for 640 pixels.
            Dim newBMD As BitmapData = m.LockBits(filterRectangle1, ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
            Dim newScanPtr As IntPtr = newBMD.Scan0
            Dim newIByteCount As Integer = Math.Abs(newBMD.Stride) * m.Height
            Dim mRgbaBytesNew As Byte() = New Byte(newIByteCount - 1) {}

            Dim m2 As Bitmap = New Bitmap(prev_bmap)
            Dim filterRectangle As Rectangle = New Rectangle(0, 0, m2.Width, m2.Height)

            Dim oldBMD As BitmapData = m2.LockBits(filterRectangle, ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
            Dim oldScanPtr As IntPtr = oldBMD.Scan0
            Dim oldByteCount As Integer = Math.Abs(oldBMD.Stride) * m2.Height
            Dim mRgbaBytesOld As Byte() = New Byte(oldByteCount - 1) {}

            Dim m4 As Bitmap = New Bitmap(current_bmap.Width, current_bmap.Height, Imaging.PixelFormat.Format24bppRgb)
            Dim filterRectangle5 As Rectangle = New Rectangle(0, 0, m4.Width, m4.Height)
            Dim newBMD2 As BitmapData = m4.LockBits(filterRectangle5, Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format24bppRgb)
            Dim Scan0Pointer2 As IntPtr = newBMD2.Scan0
            Dim nByteCount2 As Integer = Math.Abs(newBMD2.Stride) * m4.Height
            Dim mRgbaBytes As Byte() = New Byte(nByteCount2 - 1) {}

            System.Runtime.InteropServices.Marshal.Copy(newScanPtr, mRgbaBytesNew, 0, newIByteCount)
            System.Runtime.InteropServices.Marshal.Copy(oldScanPtr, mRgbaBytesOld, 0, oldByteCount)
            sensitivity = TrackBar2.Value
            ' i starts at Stride + 1, the green byte of pixel 0 in row 1 (24bpp stores B, G, R),
            ' and steps 3 bytes. Starting one row in and stopping two rows before the end keeps
            ' the neighbour reads of the rows above and below inside both buffers.
            For i = newBMD.Stride + 1 To mRgbaBytesNew.Length - newBMD.Stride * 2 - 1 Step 3
                ' The green byte is repeated into m4 at i, i+1 and i+2, building the grey picture
                ' shown when something is found.
                mRgbaBytes(i) = mRgbaBytesNew(i)
                mRgbaBytes(i + 1) = mRgbaBytesNew(i)
                mRgbaBytes(i + 2) = mRgbaBytesNew(i)

                ' A pixel counts when its new green value is more than sensitivity above the old
                ' value at the same spot and at seven neighbours: left, right, up, down and three
                ' diagonals. Byte plus Integer is an Integer, so old 250 plus sensitivity 20 is
                ' 270, which no byte reaches, rather than wrapping.
                If mRgbaBytesNew(i) > mRgbaBytesOld(i) + sensitivity And
                    mRgbaBytesNew(i) > mRgbaBytesOld(i + 3) + sensitivity And
                    mRgbaBytesNew(i) > mRgbaBytesOld(i - 3) + sensitivity And
                    mRgbaBytesNew(i) > mRgbaBytesOld(i + newBMD.Stride) + sensitivity And
                    mRgbaBytesNew(i) > mRgbaBytesOld(i - newBMD.Stride + 3) + sensitivity And
                    mRgbaBytesNew(i) > mRgbaBytesOld(i - newBMD.Stride) + sensitivity And
                    mRgbaBytesNew(i) > mRgbaBytesOld(i + newBMD.Stride - 3) + sensitivity And
                    mRgbaBytesNew(i) > mRgbaBytesOld(i + (newBMD.Stride + 3)) + sensitivity Then
                    Application.DoEvents()
                    ' The loop keeps going after a hit, so pixel_x and pixel_y end at the last hit
                    ' in scan order.
                    pixeldetected = True
                    pixel_y = i \ newBMD.Stride
                    ' Worked example with Stride 1920 (640 px): i = 1920*100 + 3*50 + 1 = 192151
                    ' gives pixel_y = 100 and a raw x of 690, reduced below to 50. For i = 193201
                    ' (column 400), i \ Stride is still 100, and the formula yields 400.
                    pixel_x = Math.Round((newBMD.Stride / 3) - (pixel_y / newBMD.Stride) - ((pixel_y * newBMD.Stride - i) / 3))
                    If pixel_x > Math.Round(newBMD.Stride / 3) Then
                        pixel_x = pixel_x - Math.Round(newBMD.Stride / 3)
                    End If

                End If
            Next

            System.Runtime.InteropServices.Marshal.Copy(mRgbaBytesNew, 0, newScanPtr, newIByteCount)
            System.Runtime.InteropServices.Marshal.Copy(mRgbaBytes, 0, Scan0Pointer2, nByteCount2)

            m.UnlockBits(newBMD)
            m2.UnlockBits(oldBMD)
            m4.UnlockBits(newBMD2)

            ' m4 is kept as newbmap and so is not disposed here; the copies m and m2 are.
            newbmap = m4
            m2.Dispose()
            m.Dispose()
            ' Releases both frame files.
            current_bmap.Dispose()
            prev_bmap.Dispose()
            GC.Collect()
            '================================================================

            If pixeldetected = True Then
                newbmap = m4
                Anomaly_Found()
                Exit Sub
            End If


        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_DetectAnomaly"
            Form1.WriteErrorLog()
        End Try

    End Sub

    ''' <summary>
    ''' Marks the hit on newbmap and shows it, then saves frame Filenumber + 1, the newer frame of
    ''' the pair, into a folder named by DateString under the frame folder. The counter goes up
    ''' before the copy, so the files are anomaly1, anomaly2 and so on, overwriting any of the same
    ''' name. The label divides the pixel position by fixed factors, e.g. x 50 shows 23. Clearing
    ''' pixeldetected lets Detect carry on with the next frame.
    ''' </summary>
    Public Sub Anomaly_Found()
        Dim dir2 As String

        Try
            DrawOnImage(newbmap)
            PictureBox1.Image = newbmap
            Anomaly_Location_Label.Text = "x=" & Math.Round(pixel_x / 2.142) & ", y=" & Math.Round(pixel_y / 2.134)
            startButtontoggle = 1
            dir2 = System.IO.Path.GetDirectoryName(PathString)
            AnomalyFileNumber = AnomalyFileNumber + 1
            If System.IO.Directory.Exists(dir2 & "\" & DateString) = False Then
                System.IO.Directory.CreateDirectory(dir2 & "\" & DateString)
            End If
            System.IO.File.Copy(dir2 & "\" & FilenameOnly & Filenumber + 1 & ImageFormatType, dir2 & "\" & DateString & "\anomaly" & AnomalyFileNumber & ImageFormatType, True)
            pixeldetected = False
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_Anomaly_Found"
            Form1.WriteErrorLog()
        End Try

    End Sub
    ''' <summary>
    ''' Averages the green byte over the bitmap held in bmap. The divisor is the buffer length over
    ''' 3, e.g. 307200 for a 640 by 480 picture, whose 921600 bytes have no row padding. The label
    ''' shows the average plus 30.
    ''' </summary>
    Public Sub Get_ADU()

        Try
            ADU_Gross = Nothing
            Dim m As Bitmap = New Bitmap(bmap)
            Dim filterRectangle1 As Rectangle = New Rectangle(0, 0, m.Width, m.Height)

            Dim newBMD As BitmapData = m.LockBits(filterRectangle1, ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
            Dim newScanPtr As IntPtr = newBMD.Scan0
            Dim newIByteCount As Integer = Math.Abs(newBMD.Stride) * m.Height
            Dim mRgbaBytesNew As Byte() = New Byte(newIByteCount - 1) {}

            System.Runtime.InteropServices.Marshal.Copy(newScanPtr, mRgbaBytesNew, 0, newIByteCount)

            For i = 1 To mRgbaBytesNew.Length - 1 Step 3
                ' This sums the green byte of each pixel, plus any row padding bytes that fall on
                ' the step. ADU_Gross is a Long, so no image size overflows it.
                ADU_Gross = ADU_Gross + mRgbaBytesNew(i)
            Next
            m.UnlockBits(newBMD)
            ADU_Average = Math.Round(ADU_Gross / (mRgbaBytesNew.Length / 3))
            ADUValueLabel.Text = "ADU=" & ADU_Average + 30
            m.Dispose()
            GC.Collect()
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_Get_ADU"
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Each click raises startButtontoggle, so the first click starts a scan and a click during it,
    ''' handled through DoEvents, makes it 2 and stops it; Detect sets it back to 0 on the paths
    ''' where a scan ends. scanPause wraps 0, 1, 2, 0 and Detect ends the scan on 2.
    ''' </summary>
    Private Sub Detection_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detection_Button.Click
        startButtontoggle = startButtontoggle + 1
        scanPause = scanPause + 1
        If scanPause > 2 Then
            scanPause = 0
        End If
        Detect()
    End Sub
    ''' <summary>
    ''' Runs the scan on the UI thread, calling DoEvents each frame so button clicks are handled
    ''' meanwhile. Each pass advances Filenumber, shows its number and compares the next frame with
    ''' it through Detect_Anomaly. The For count only bounds the passes; the scan ends when
    ''' Filenumber reaches MaxFileNumber - 1, scanPause is 2 or startButtontoggle leaves 1, after
    ''' which remaining passes do nothing. With frames 0 to 99 it stops at 99, after comparing 98
    ''' with 99.
    ''' </summary>
    Public Sub Detect()
        Dim dir As String
        Try
            If startButtontoggle = 1 Then
                Detection_Button.Text = "Pause"
                Anomaly_Location_Label.ForeColor = System.Drawing.Color.Blue
                Anomaly_Location_Label.Text = "Scanning..."
                For subcounter = 1 To MaxFileNumber - 1
                    If pixeldetected = False And startButtontoggle = 1 Then
                        Filenumber = Filenumber + 1
                        System.Windows.Forms.Application.DoEvents()
                        dir = System.IO.Path.GetDirectoryName(PathString)
                        PathString = dir & "\" & FilenameOnly & Filenumber & ImageFormatType

                        ' The last frame has no next one to compare with, so the scan ends there.
                        If Filenumber >= MaxFileNumber - 1 Or scanPause = 2 Then
                            ' FilenameParser uses only the folder of SavedPath and the name in
                            ' TempString, so the viewer reopens at anomaly1 in the date folder,
                            ' with its range counted from the files saved there.
                            SavedPath = dir & "\" & DateString & "\anomaly" & AnomalyFileNumber & ImageFormatType
                            TempString = "anomaly1" & ImageFormatType
                            ' Only a scan that saved anomalies switches to them and says so.
                            If AnomalyFileNumber > 0 Then FilenameParser()
                            Detection_Button.Text = "Start"
                            startButtontoggle = 0
                            If AnomalyFileNumber > 0 Then MessageBox.Show("Image files with anomalies detected have been saved to: " & vbCr & "     " & dir & "\" & DateString & vbCr & vbCr & "            Click the ""Play"" button to view the images.", "SkyEye Viewer")
                            Anomaly_Location_Label.Text = "Paused"
                            ' Anomaly_Found increments before it copies, so the next scan's first
                            ' file is anomaly1 again.
                            AnomalyFileNumber = 0
                            Exit Sub
                        End If


                        FrameNumber.Text = "Frame Number: " & Filenumber & vbCr & File.GetLastWriteTime(PathString)

                        If startButtontoggle = 2 Then
                            Exit For
                        End If

                        Detect_Anomaly()
                        TrackBar1.Value = Filenumber
                    Else
                        Detection_Button.Text = "Start"
                    End If

                Next
                pixeldetected = False
            End If

            ' A stop request reloads the current frame from disk, replacing any marked picture,
            ' and shows Paused when no hit is pending.
            If startButtontoggle = 2 Then
                PictureBox1.Load(IO.Path.GetFullPath(PathString))
                If pixeldetected = False Then
                    Anomaly_Location_Label.Text = "Paused"
                    startButtontoggle = 0
                End If
                If pixeldetected = True Then
                    Detection_Button.Text = "Start"
                End If

            End If
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_Detect"
            Form1.WriteErrorLog()
        End Try

    End Sub
    ''' <summary>
    ''' Draws a 120-pixel circle centred on pixel_x, pixel_y, and a second one a pixel larger for a
    ''' thicker ring. Coordinates are image pixels, so the ring stays on the spot when the picture
    ''' box scales the image.
    ''' </summary>
    Public Sub DrawOnImage(ByVal pict As Image)
        Using grfx As Graphics = Graphics.FromImage(pict)
            grfx.DrawEllipse(System.Drawing.Pens.Yellow, pixel_x - 60, pixel_y - 60, 120, 120)
            grfx.DrawEllipse(System.Drawing.Pens.Yellow, pixel_x - 60, pixel_y - 60, 121, 121)
        End Using
    End Sub
    Public Sub ModifyImage(ByVal fileName As String)
        Dim bmp = New Bitmap(newbmap)
        DrawOnImage(bmp)
    End Sub

    ''' <summary>
    ''' Shows the cursor position in the picture box and a magnitude from the screen colour under
    ''' the cursor. The value is 255 / (intensity × ln 2.4), rounded to one decimal: intensity 255
    ''' gives 1.1, 100 gives 2.9, and 19 or less is capped at 15, including black, where dividing by
    ''' 0 gives infinity. The x and y are picture box pixels, which match image pixels only when the
    ''' image is not scaled.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        Try
            Mouse_Location_Label.Visible = True
            System.Windows.Forms.Application.DoEvents()
            PictureLocation = PictureBox1.PointToClient(Cursor.Position)
            Magnitude = Math.Round(1 / ColorIntensity() * 255 / Math.Log(2.4), 1)
            If Magnitude > 15 Then
                Magnitude = 15
            End If
            Mouse_Location_Label.Text = "x=" & PictureLocation.X & ", y=" & PictureLocation.Y & "  Mag=" & Magnitude

        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_PictureBox1_MouseMove"
            Form1.WriteErrorLog()
        End Try

    End Sub
    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        Mouse_Location_Label.Visible = False
    End Sub
    ''' <summary>
    ''' Copies the one screen pixel under the cursor and returns the rounded mean of its red, green
    ''' and blue as text, e.g. 200, 100 and 60 give 120. It reads the screen, so zoom and anything
    ''' covering the picture affect the value.
    ''' </summary>
    Public Function ColorIntensity() As String

        Dim bounds = New Rectangle(0, 0, 1, 1)
        Dim bmp = New Bitmap(bounds.Width, bounds.Height, PixelFormat.Format24bppRgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        On Error Resume Next
        Using g
            g.CopyFromScreen(Cursor.Position, Point.Empty, bounds.Size)
        End Using
        Dim C As Color
        C = bmp.GetPixel(0, 0)
        bmp.Dispose()
        Return Math.Round((Math.Round(C.R) + Math.Round(C.G) + Math.Round(C.B)) / 3)

    End Function
    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        ' Detect_Anomaly also reads TrackBar2 itself before each comparison.
        sensitivity = TrackBar2.Value
    End Sub

    Public Sub Form7_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub
    Private Sub TextBox1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.MouseHover
        ToolTip1.InitialDelay = 50
        ToolTip1.SetToolTip(TextBox1, "Enter frame number and click 'Goto' button.")
    End Sub

    Private Sub btnZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomIn.Click
        ZoomIn()
    End Sub
    ''' <summary>
    ''' Grows the picture box by 10 percent of the default size per step, up to 50 steps: factor 5
    ''' gives 1.5 times, 50 gives 6 times. The label shows the added percentage, so 1.5 times reads
    ''' 50%. Docking is turned off so the set size holds.
    ''' </summary>
    Public Sub ZoomIn()
        Try
            PictureBox1.Dock = DockStyle.None
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom

            If zoomFactor < 50 Then
                zoomFactor = zoomFactor + 1
                tBoxZoom.Text = " " & zoomFactor * 10 & "%"
                PictureBox1.Width = picBoxDefault.Width * ((zoomFactor / 10) + 1)
                PictureBox1.Height = picBoxDefault.Height * ((zoomFactor / 10) + 1)
                PictureBox1.Refresh()
                PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            End If
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_btnZoomIn"
            Form1.WriteErrorLog()
        End Try
    End Sub

    Private Sub btnZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomOut.Click
        ZoomOut()
    End Sub
    ''' <summary>
    ''' Shrinks by one step down to factor 0, where the box takes the default size again.
    ''' </summary>
    Public Sub ZoomOut()

        Try
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            If zoomFactor >= 1 Then
                zoomFactor = zoomFactor - 1
                tBoxZoom.Text = " " & zoomFactor * 10 & "%"
                PictureBox1.Width = picBoxDefault.Width * ((zoomFactor / 10) + 1)
                PictureBox1.Height = picBoxDefault.Height * ((zoomFactor / 10) + 1)
                If zoomFactor = 0 Then
                    PictureBox1.Size = picBoxDefault
                End If
                PictureBox1.Refresh()
                PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            End If
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "Form7_btnZoomOut"
            Form1.WriteErrorLog()
        End Try

    End Sub
    ''' <summary>
    ''' Later zoom steps scale from the panel's new size; the current size is not changed until the
    ''' next step.
    ''' </summary>
    Private Sub Form7_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        picBoxDefault = Panel4.Size
    End Sub
    ''' <summary>
    ''' Setting factor 1 lets ZoomOut's guard pass and step to 0, which restores the default size
    ''' from any zoom level.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        zoomFactor = 1
        ZoomOut()
    End Sub
    Private Sub TimerZoomIn_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerZoomIn.Tick
        ZoomIn()
    End Sub
    ''' <summary>
    ''' Holding the button repeats ZoomIn every 200 ms; the Click on release adds one more step.
    ''' </summary>
    Private Sub btnZoomIn_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoomIn.MouseDown
        TimerZoomIn.Interval = 200
        TimerZoomIn.Enabled = True
    End Sub
    Private Sub btnZoomIn_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoomIn.MouseUp
        TimerZoomIn.Enabled = False
    End Sub
    ''' <summary>
    ''' Holding the button repeats ZoomOut every 200 ms; the Click on release adds one more step.
    ''' </summary>
    Private Sub btnZoomOut_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoomOut.MouseDown
        TimerZoomOut.Interval = 200
        TimerZoomOut.Enabled = True
    End Sub
    Private Sub btnZoomOut_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoomOut.MouseUp
        TimerZoomOut.Enabled = False
    End Sub
    Private Sub TimerZoomOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerZoomOut.Tick
        ZoomOut()
    End Sub
End Class
