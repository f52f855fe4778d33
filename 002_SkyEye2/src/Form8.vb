Imports System.ComponentModel
Public Class Form8
    Public Shared UploadFileCounter As Integer = 12
    ''' <summary>
    ''' Filled by CalcSunset from the coordinate text boxes through VB's implicit String-to-Double
    ''' conversion, which throws on non-numeric text.
    ''' </summary>
    Public longitude As Double   'New code 9/21/2012.  Moved up from below.
    Public latitude As Double      ' Ditto.
    Public useSummerTime As Boolean  'ditto
    Public showPassword As Boolean
    ''' <summary>
    ''' Shared sunrise and sunset for today, set only by CalcSunset. AdjustedTimes,
    ''' CreateYesterdaysList (sunSet moved back one day) and Prepare_Anomaly_Files (sunRise minus a
    ''' margin) all read them, so they hold stale values until CalcSunset succeeds.
    ''' </summary>
    Public Shared sunRise As DateTime
    Public Shared sunSet As DateTime
    Public placeholderPath As String
    Public fullFTPPath As String
    ''' <summary>
    ''' Frames per second put into the mencoder command; each DoWork reloads it from
    ''' NumericUpDownFramerate before writing the batch file.
    ''' </summary>
    Public Shared fps As Int32
    ''' <summary>
    ''' The format fields are set from ComboBoxFormat's index and spliced raw into the non-mp4
    ''' mencoder line, so their leading and trailing spaces are what separate the command-line
    ''' options.
    ''' </summary>
    Public Shared CodecType As String
    Public Shared LibraryType As String
    Public Shared VideoFormatType As String
    Public Shared ImageFormatType As String
    Public Shared VideoReady As Boolean
    ''' <summary>
    ''' At the start of an interval run this takes ffName before ffName is rebuilt, so it holds the
    ''' folder of the previous run. Prepare_Anomaly_Files sets it to today's folder. The FinishUp
    ''' methods use it to find the video whose size they record.
    ''' </summary>
    Public Shared myPath As String
    ''' <summary>
    ''' Reused for different counts: the interval frame count, the number of jpg files in
    ''' yesterday's folder, and then the number of lines in list_y.txt.
    ''' </summary>
    Public Shared numberOfFrames As Integer
    Public Shared SavedPath As String
    Public Shared FileCountAmount As Integer
    Public Shared vidCnt As Integer
    Public Shared IntervalVideo As String
    ''' <summary>
    ''' Today's frame folder, built as topFolder\dsDate\ with a trailing backslash. Callers append
    ''' both "SubFolder\" and "\SubFolder"; the doubled separator in the second form still names the
    ''' same folder on Windows.
    ''' </summary>
    Public Shared ffName As String
    Public Shared myPrevPath As String
    Public yesterdayFolder As String
    Public yDay As DateTime
    ''' <summary>
    ''' Written on a worker thread in DoWork and read on the form's thread in RunWorkerCompleted,
    ''' together with exError, to log a failed encode.
    ''' </summary>
    Public Shared backgroundError As Boolean
    Public Shared ckbxNightTimeChecked As Boolean
    Public Shared ckbxIntervalChecked As Boolean
    Public Shared exError As String
    Public Shared image_Name As String
    Public Shared ds_date
    Public Shared Save_fileName As String
    Public Shared intervalVideoBoolean As Boolean
    Public Shared anomalyMovieCompleted As Boolean
    Public Shared videoWaitTimeout As Boolean
    ''' <summary>
    ''' Times an encode from just before the worker starts until RunWorkerCompleted; the seconds are
    ''' shown in Form6.lblRender.
    ''' </summary>
    Public Shared swatch As New Stopwatch
    Public Shared elapsedTime As Double
    Public Shared movieDirectory As String
    Public Shared makingIntervalMovie As Boolean
    ''' <summary>
    ''' Set in a DoWork just before mencoder runs and cleared by the matching delay-timer tick once
    ''' the video has been copied out of SubFolder, so it spans the encode and the copy delay.
    ''' </summary>
    Public Shared mencoderBusy As Boolean
    ''' <summary>
    ''' videoSize is Int32, so a file length over about 2 GB overflows when it is assigned, and that
    ''' exception lands in the FinishUp Catch.
    ''' </summary>
    Public ydayFrameCount, tdayFrameCount, videoSize As Int32
    ''' <summary>
    ''' Tick counters for the two delay timers: iCount and aCount step the progress bar every 10
    ''' ticks, and iCounter and aCounter end the wait at 200 and 300 ticks. Locals named iCounter in
    ''' CreateYesterdaysList and Prepare_Anomaly_Files hide the shared field.
    ''' </summary>
    Public Shared iCount, iCounter, aCount, aCounter As Integer

    ''' <summary>
    ''' Sets the frame name prefix used to build file names and shows the current stamp color on the
    ''' button.
    ''' </summary>
    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        image_Name = "image"
        btnColor.BackColor = Form1.dsColor
    End Sub
    ''' <summary>
    ''' Saves settings and hides the form instead of closing it, so this instance, its timers and
    ''' its fields stay alive.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        My.Settings.Save()
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' The dialog result is not checked: Cancel leaves ColorDialog1.Color at its last value, which
    ''' is then stored and saved again.
    ''' </summary>
    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click
        ColorDialog1.ShowDialog()
        Form1.dsColor = ColorDialog1.Color
        My.Settings.dstampColor = ColorDialog1.Color
        My.Settings.Save()
        btnColor.BackColor = Form1.dsColor
    End Sub
    Private Sub btnDarkFrame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDarkFrame.Click
        Form1.TakeDarkFrame()
    End Sub
    ''' <summary>
    ''' Sunrise and sunset are recomputed even when no coordinates came back; in that case the
    ''' values already in the text boxes are used.
    ''' </summary>
    Private Sub btnFetch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFetch.Click
        Try
            Dim LC As LatLon = GetLatLonFromIP()
            If Not LC Is Nothing Then
                tboxLat.Text = LC.Latitud
                tBoxLong.Text = LC.Longitud
            End If
            CalcSunset()
            AdjustedTimes()
        Catch ex As Exception
            MessageBox.Show("Unable to retrieve coordinates at this time." & vbCrLf & "Try again later.", "SkyRoof", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Reads the IP-geolocation response line by line up to the first line that starts with a
    ''' quoted loc key, then stops whether or not that line parses. For the line "loc":
    ''' "40.71,-74.00", the text after the first colon, with quotes removed and trimmed, is
    ''' 40.71,-74.00, and the split gives ["40.71", "-74.00", ""]. The trailing comma adds the empty
    ''' third element, so the length test is only &gt;= 2. Any network or parse failure returns
    ''' Nothing.
    ''' </summary>
    Private Function GetLatLonFromIP() As LatLon
        Dim RES As LatLon = Nothing
        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create("http://ipinfo.io")
            Using response As System.Net.HttpWebResponse = request.GetResponse(), dataStream As System.IO.Stream = response.GetResponseStream(), reader As New System.IO.StreamReader(dataStream)
                Do While reader.Peek() >= 0
                    Dim line As String = reader.ReadLine().Trim
                    If line.StartsWith("""loc") Then
                        Dim p As Integer = line.IndexOf(":"c)
                        If p < 0 Then
                            Exit Do
                        End If
                        Dim LL As String = line.Substring(p + 1).Replace("""", "").Trim
                        If LL.Contains(",") Then
                            Dim arr() As String = LL.Split(","c)
                            If arr.Length >= 2 Then
                                Dim NL, WL As System.Nullable(Of Double)
                                ' TryParse only guards the conversion; CDbl then parses the same
                                ' text again, and both use the current culture's number format.
                                If Double.TryParse(arr(0), Nothing) Then
                                    NL = CDbl(arr(0))
                                End If
                                If Double.TryParse(arr(1), Nothing) Then
                                    WL = CDbl(arr(1))
                                End If
                                If NL.HasValue AndAlso WL.HasValue Then
                                    RES = New LatLon With {.Latitud = NL, .Longitud = WL}
                                End If
                            End If
                        End If
                        Exit Do
                    End If
                Loop
            End Using
        Catch ex As Exception
            RES = Nothing
        End Try
        Return RES
    End Function
    ''' <summary>
    ''' Empty latitude text exits at once and leaves sunRise, sunSet and their labels unchanged. Bad
    ''' coordinate text throws in the assignments below, and that exception is logged.
    ''' </summary>
    Public Sub CalcSunset()
        Try
            If tboxLat.Text = "" Then
                Exit Sub
            Else
                longitude = tBoxLong.Text  'Converts coordinate Textbox values to Type Double.
                latitude = tboxLat.Text
                If ckbxDST.Checked = True Then    'Adjust solar calculations for Daylight Savings Time
                    useSummerTime = True
                Else
                    useSummerTime = False
                End If   ' End New code 9/21/2012
                ' Today's date is turned into text and back with CType, which drops the time of
                ' day. The reparse depends on the current culture, and a failure lands in the
                ' Catch.
                Dim day As String = Date.Now.ToString("yyyy, MM, dd")
                ' The time zone passed in is derived from longitude alone, not from the system
                ' setting, and DST adds only the summer-time flag.
                Dim calculator As New Astronomy.SunCalculator(longitude, latitude, CalculateTimeZone(longitude), useSummerTime)
                sunRise = calculator.CalculateSunRise(CType(day, Date))
                sunSet = calculator.CalculateSunSet(CType(day, Date))
                lblSunrise.Text = "Sunrise: " & sunRise.ToShortTimeString
                lblSunset.Text = "Sunset: " & sunSet.ToShortTimeString

            End If
        Catch ex As Exception
            Form1.ErrorSub = "CalcSunset"
            Form1.ErrorMessage = ex.Message
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Rounds longitude toward zero to a multiple of 15 degrees. For example, -74.0 gives
    ''' Ceiling(-4.93) = -4, so -60, and 100.0 gives Floor(6.67) = 6, so 90. Zero gives 0.
    ''' </summary>
    Private Shared Function CalculateTimeZone(ByVal longitude As Double) As Double
        If longitude > 0 Then
            Return Math.Floor(longitude / 15) * 15
        End If
        Return Math.Ceiling(longitude / 15) * 15
    End Function
    ''' <summary>
    ''' Opens the picker at the saved placeholder; the path is stored only in the FileOk handler, so
    ''' Cancel changes nothing.
    ''' </summary>
    Private Sub btnPlaceholderOfd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlaceholderOfd.Click ' 2-1-2014
        Try
            OpenFileDialogPlaceholder.FileName = My.Settings.placeholder
            OpenFileDialogPlaceholder.Filter = "all files|*.*|jpg|*.jpg|jpeg|*.jpeg|PNG|*.PNG|png|*.png"
            OpenFileDialogPlaceholder.Title = "Navigate to location of placeholder image:"
            OpenFileDialogPlaceholder.ShowDialog()
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "btnPlaceholderOfd_Click"
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Runs only when the user confirms a file, so the setting is saved at that point.
    ''' </summary>
    Private Sub OpenFileDialogPlaceholder_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogPlaceholder.FileOk
        placeholderPath = OpenFileDialogPlaceholder.FileName
        My.Settings.placeholder = placeholderPath
        My.Settings.Save()
    End Sub
    Private Sub ServerPathTextBox_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerPathTextBox.MouseEnter
        ToolTip1.InitialDelay = 50
        ToolTip1.SetToolTip(ServerPathTextBox, ServerPathTextBox.Text & vbCrLf & "This field will be populated by the program and should not be altered by the user.")
    End Sub
    Private Sub ButtonConnect_To_Web_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConnect_To_Web.Click
        StartWebConnect()
    End Sub
    ''' <summary>
    ''' Form1.toggleConnect works as a two-state toggle: 0 to 1 connects, and 1 to 2 disconnects,
    ''' turns auto-connect off and resets the counter to 0.
    ''' </summary>
    Public Sub StartWebConnect()
        Form1.toggleConnect = Form1.toggleConnect + 1
        If Form1.toggleConnect = 1 Then
            ConnectToWeb()
            ButtonConnect_To_Web.Text = "Disconnect"
        End If
        If Form1.toggleConnect > 1 Then
            ckbxautoHostConnect.Checked = False
            ButtonConnect_To_Web.Text = "Connect"
            Form2.HostConnected = False
            Form1.toggleConnect = 0
            Form1.WebserverResponseLabel.Text = "Not Connected"
            WebserverResponseLabel.Text = Form1.WebserverResponseLabel.Text
        End If
    End Sub
    ''' <summary>
    ''' Copies the host and credentials into Form2's fields before Form2 tests the host and lists
    ''' the directory. Form2.HostConnected, read afterwards, decides whether Form2 is shown or the
    ''' label asks the user to check the credentials.
    ''' </summary>
    Public Sub ConnectToWeb()
        ButtonConnect_To_Web.Text = "Disconnect"
        Try
            ServerPathTextBox.Text = "ftp://" & HostnameTextBox.Text & "/" & Form2.Selected_TextBox.Text & ".jpg"
            Form2.Hostname = HostnameTextBox.Text
            Form2.Username = UsernameTextBox.Text
            Form2.Password = PasswordTextBox.Text
            If HostnameTextBox.Text <> "" Then
                Form2.TempHostName = "ftp://" & HostnameTextBox.Text  'New code 9/21/2012
            End If
            WebserverResponseLabel.Text = "Connecting..."
            ' Lets the Connecting... text paint before the connection calls block the form's
            ' thread.
            Application.DoEvents()
            Form2.Test_WebHost()
            Form2.Get_Directory_List()
            If Form2.HostConnected = True And ckbxautoHostConnect.Checked = False Then
                Form2.Visible = True
                Form2.TopMost = True
            End If
            If Form2.HostConnected = False Then
                WebserverResponseLabel.Text = "Check Credentials"
            End If
        Catch ex As Exception
            Form1.ErrorSub = "ButtonConnect_To_Web_Click"
            Form1.ErrorMessage = ex.ToString
            Form1.WriteErrorLog()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Chr(0) as PasswordChar shows the text in plain form; "*" masks it again.
    ''' </summary>
    Private Sub btnShowPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPassword.Click
        If Not showPassword Then
            PasswordTextBox.PasswordChar = Chr(0)
            showPassword = True
        ElseIf showPassword Then
            PasswordTextBox.PasswordChar = "*"
            showPassword = False
        End If
    End Sub
    Private Sub btnSfd1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSfd1.MouseHover
        ToolTip1.InitialDelay = 50
        If (Form1.FileFolderName <> "") Then
            ToolTip1.SetToolTip(btnSfd1, Form1.FileFolderName)
        Else
            ToolTip1.SetToolTip(btnSfd1, "Path to save images folder.")
        End If
    End Sub
    Private Sub btnPlaceholderOfd_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlaceholderOfd.MouseHover
        ToolTip1.InitialDelay = 50
        ToolTip1.SetToolTip(btnPlaceholderOfd, placeholderPath)
    End Sub
    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        Form10.Visible = True
    End Sub
    ''' <summary>
    ''' The night-movie option is allowed only in night mode; both other modes clear it and lock it.
    ''' </summary>
    Private Sub rbtnDayandNight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnDayandNight.CheckedChanged
        If rbtnDayandNight.Checked Then
            ckbxNightMovie.Checked = False
            ckbxNightMovie.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' This handler runs when rbtnNight is checked and when it is unchecked, and it sets
    ''' ckbxNightMovie.Checked in both cases.
    ''' </summary>
    Private Sub rbtnNight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNight.CheckedChanged
        If rbtnNight.Checked Then
            ckbxNightMovie.Enabled = True
        End If
        ckbxNightMovie.Checked = True
    End Sub
    Private Sub ckbxdark_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbxdark.CheckedChanged
    End Sub
    Private Sub btnSfd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSfd1.Click
        Form1.FolderDialog()
    End Sub
    Private Sub rbtnDaytime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnDaytime.CheckedChanged
        If rbtnDaytime.Checked Then
            ckbxNightMovie.Checked = False
            ckbxNightMovie.Enabled = False
        End If
    End Sub
    '______________________________________________Video Making Routines__________________________________________________________________________________________________________________________________________________
    Private Sub TimerIntervalMovie_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIntervalMovie.Tick
        Create_Interval_Movie()
    End Sub
    ''' <summary>
    ''' fps is taken from the frame-rate control here, whichever of the two controls changed.
    ''' </summary>
    Private Sub NumUpDn_FrameCount_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDn_FrameCount.ValueChanged
        fps = NumericUpDownFramerate.Value
    End Sub
    ''' <summary>
    ''' Builds today's folder path and the format fields for an interval movie, then hands off to
    ''' Prepare_Interval_Files.
    ''' </summary>
    Public Sub Create_Interval_Movie()  'New code 9/31/2013
        ' Skipped while another movie is encoded in the day folder's SubFolder; the movie timer
        ' makes the next one.
        If mencoderBusy Then Exit Sub
        Form1.makingAnomalyMovie = False
        ' This captures the previous run's folder before ffName is rebuilt below, and
        ' FinishUpInterval reads that folder through myPath.
        myPath = ffName
        Try
            image_Name = "image"
            Save_fileName = "image"
            ds_date = Form1.dsDate
            ffName = Form1.topFolder  'five lines new code.  Fixes Today folder creation problem.
            ffName = ffName & "\" & Form1.dsDate & "\"
            If ffName = "" Or Not My.Computer.FileSystem.DirectoryExists(ffName) Then Exit Sub
            ProgressBar1.Value = 30
            ' Index table: 0 gives mp4 through the x264 branch in DoWork; 1 gives wmv and 2 gives
            ' swf, both through lavf with a vcodec option; 3 gives avi with the default lavc
            ' codec. Any other index keeps the previous run's format.
            If ComboBoxFormat.SelectedIndex = 0 Then VideoFormatType = "mp4" : CodecType = " " : LibraryType = " "
            If ComboBoxFormat.SelectedIndex = 1 Then VideoFormatType = "wmv" : CodecType = " vcodec=wmv2:" : LibraryType = " -of lavf "
            If ComboBoxFormat.SelectedIndex = 2 Then VideoFormatType = "swf" : CodecType = " vcodec=flv:" : LibraryType = " -of lavf "
            If ComboBoxFormat.SelectedIndex = 3 Then VideoFormatType = "avi" : CodecType = " " : LibraryType = " "
            ' With interval mode off, Prepare_Interval_Files still rebuilds SubFolder but starts
            ' no encode.
            If ckbxintervalMovie.Checked Then numberOfFrames = NumUpDn_FrameCount.Value : FileCountAmount = NumUpDn_FrameCount.Value : MovieUpDnInterval.Enabled = True : ckbxIntervalChecked = True
            If Not ckbxintervalMovie.Checked Then ckbxIntervalChecked = False
            If ckbxNightMovie.Checked Then ckbxNightTimeChecked = True Else ckbxNightTimeChecked = False  ' New code. 3/4/2012
            Prepare_Interval_Files()
        Catch ex As Exception
            Form1.ErrorSub = "Form8.Create_Interval_Movie"
            Form1.ErrorMessage = ex.Message
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds ffName\SubFolder from scratch and copies mencoder.exe into it, so the batch file's
    ''' bare mencoder command and the relative list.txt both resolve there once DoWork sets the
    ''' current directory.
    ''' </summary>
    Public Sub Prepare_Interval_Files()
        Try
            Dim sb As New System.Text.StringBuilder()
            Dim sOriginalDirectory As String = ffName
            SavedPath = sOriginalDirectory
            ImageFormatType = ".jpg"
            System.Environment.CurrentDirectory = sOriginalDirectory
            ' A failed delete, for example a file still locked by a running encode, is ignored,
            ' and the old files stay.
            Try ' This try block added 8/10/2012
                If System.IO.Directory.Exists(SavedPath & "\SubFolder") Then
                    My.Computer.FileSystem.DeleteDirectory(SavedPath & "\SubFolder", FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
            Catch ex As Exception
            End Try
            If Not System.IO.Directory.Exists(SavedPath & "\SubFolder") Then System.IO.Directory.CreateDirectory(SavedPath & "\SubFolder")
            My.Computer.FileSystem.CopyFile(Application.StartupPath & "\mencoder.exe", sOriginalDirectory & "SubFolder\" & "mencoder.exe", True)
            If ckbxIntervalChecked Then
                swatch.Reset()
                swatch.Start()
                makingIntervalMovie = True
                ProgressBar1.Value = 40
                IntervalMovie()
                ' RunWorkerAsync throws if the worker is still busy, so this pumps UI messages
                ' until it is free. Other handlers, including timer ticks, can run during this
                ' wait.
                While BackgroundWorkerInterval.IsBusy   'Check for available thread.  Wait for open thread if no thread is available.
                    Application.DoEvents()
                End While
                BackgroundWorkerInterval.RunWorkerAsync()
            End If
        Catch ex As Exception
            exError = ex.ToString
            Form1.ErrorSub = "Form8.Prepare_Interval_Files()"
            Form1.ErrorMessage = ex.ToString
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Writes list.txt with the last N+1 frame numbers, where N is NumUpDn_FrameCount. For example,
    ''' 120 jpg files and N = 30 give "image 90.jpg" through "image 120.jpg", which is 31 lines.
    ''' Names are built from numbers, not from the files found, so with fewer files than N the start
    ''' is negative.
    ''' </summary>
    Public Sub IntervalMovie()
        Try
            Dim dt As String
            numberOfFrames = NumUpDn_FrameCount.Value
            tdayFrameCount = NumUpDn_FrameCount.Value
            ' The parent of ffName\dsDate is today's folder itself, so each line points at a frame
            ' in ffName.
            dt = My.Computer.FileSystem.GetParentPath(ffName & "\" & Form1.dsDate)
            Dim sb As New System.Text.StringBuilder()
            Dim fileList As New List(Of IO.FileInfo)
            ' Files are counted in Form1.FileFolderName and list.txt is written under it. These
            ' lines match the SubFolder made from ffName only when both name the same folder.
            fileList.AddRange(New System.IO.DirectoryInfo(Form1.FileFolderName).GetFiles("*.jpg"))
            Dim file_count As Integer = fileList.Count
            Dim counter As Integer
            For counter = (file_count - numberOfFrames) To file_count
                sb.AppendLine(dt & "\" & image_Name & " " & counter & ".jpg")
            Next
            System.IO.File.WriteAllText(Form1.FileFolderName & "SubFolder\list.txt", sb.ToString())
            ProgressBar1.Value = 60
        Catch ex As Exception
            Form1.ErrorSub = "IntervalMovie()"
            Form1.ErrorMessage = ex.ToString
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Runs on a worker thread. It sets the process-wide current directory to SubFolder so that
    ''' list.txt and the output name in the command are relative to it.
    ''' </summary>
    Private Sub BackgroundWorkerInterval_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerInterval.DoWork
        Try
            Dim sOriginalDirectory As String = ffName
            System.Environment.CurrentDirectory = sOriginalDirectory & "\SubFolder"
            Dim mVideoname As String = "intervalVideo"
            fps = NumericUpDownFramerate.Value
            Dim sb As New System.Text.StringBuilder()

            ' mp4 uses x264 scaled to 768x512. The other formats use lavc, and the spaces in the
            ' format fields give, for avi, "-ovc lavc -lavcopts trell", and for wmv, "-ovc lavc
            ' -of lavf -lavcopts vcodec=wmv2:trell".
            If VideoFormatType = "mp4" Then
                sb.AppendLine("mencoder mf://@list.txt -mf fps=" & fps & " -o " & mVideoname & "." & VideoFormatType & " -vf scale=768:512,harddup -of lavf -lavfopts format=mp4 -ovc x264 -sws 9 -x264encopts nocabac:level_idc=30:bframes=0:bitrate=800:threads=auto:turbo=1:global_header:threads=auto:subq=2:frameref=1:partitions=all:trellis=1:chroma_me:me=umh")
            Else
                sb.AppendLine("mencoder mf://@list.txt -mf w=650:h=489:fps=" & fps & ":type=jpg -ovc lavc" & LibraryType & "-lavcopts" & CodecType & "trell -oac copy -o intervalVideo." & VideoFormatType)
            End If
            ' The batch file is written before the busy check, so a cancelled run still replaces
            ' SubFolder's mencoder2.bat.
            System.IO.File.WriteAllText(sOriginalDirectory & "SubFolder\mencoder2.bat", sb.ToString())  ' New code 4/17/2013
            ' Only one mencoder run at a time. While the flag is set, this run is cancelled, and its
            ' completion arms TimerMencoderBusy to retry it every 15 seconds.
            If mencoderBusy Then
                e.Cancel = True
                Exit Sub
            Else
                mencoderBusy = True
                BackgroundWorkerInterval.ReportProgress(50)
                ' cmd runs the batch hidden, and WaitForExit holds this worker until mencoder
                ' ends, so RunWorkerCompleted follows the encode. A nonzero exit code is not
                ' checked.
                Dim psi As New ProcessStartInfo("cmd", "/c """ & sOriginalDirectory & "SubFolder\mencoder2.bat""")
                psi.WindowStyle = ProcessWindowStyle.Hidden
                Process.Start(psi).WaitForExit()
                backgroundError = False
            End If
        Catch ex As Exception
            backgroundError = True
            exError = ex.ToString
        End Try
    End Sub
    Private Sub BackgroundWorkerInterval_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerInterval.ProgressChanged
    End Sub
    Private Sub BackgroundWorkerInterval_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerInterval.RunWorkerCompleted
        ' A cancelled run made no video: the retry is armed here, on the forms' thread.
        If e.Cancelled Then TimerMencoderBusy.Tag = sender : TimerMencoderBusy.Interval = 15000 : TimerMencoderBusy.Enabled = True : Exit Sub
        ' Elapsed time covers list building as well as encoding, because the stopwatch started in
        ' Prepare_Interval_Files.
        swatch.Stop()
        elapsedTime = swatch.ElapsedMilliseconds
        Form6.lblRender.Text = (elapsedTime / 1000) & " sec."
        Try
            ProgressBar1.Value = 80
            If backgroundError Then Form1.ErrorSub = "Form8.BackgroundWorkerInterval_RunWorker" : Form1.ErrorMessage = exError : Form1.WriteErrorLog()
            ' Removing "SubFolder" from the current directory DoWork set gives today's folder with
            ' its trailing backslash, e.g. C:\top\day\SubFolder becomes C:\top\day\.
            movieDirectory = System.Environment.CurrentDirectory.Replace("SubFolder", "")
            ' The 100 ms delay timer finishes the run after a fixed number of ticks, not when a
            ' file is found.
            TimerIntervalVideoCreationDelay.Interval = 100
            TimerIntervalVideoCreationDelay.Enabled = True
        Catch ex As Exception
            Form1.ErrorSub = "Form8.BackgroundWorker2_RunWorkerCompleted"
            Form1.ErrorMessage = ex.ToString
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' At 100 ms per tick, 200 ticks is about 20 seconds. The bar gains 1 every 10 ticks, which is
    ''' 20 steps, and it stops growing at Maximum.
    ''' </summary>
    Private Sub TimerIntervalVideoCreationDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIntervalVideoCreationDelay.Tick
        Try
            iCount += 1
            If iCount = 10 And ProgressBar1.Value < ProgressBar1.Maximum Then
                ProgressBar1.Value = ProgressBar1.Value + 1
                ProgressBar1.Refresh()
                iCount = 0
            End If
            iCounter += 1
            If iCounter = 200 Then
                ' The video leaves SubFolder now: the busy flag that DoWork set is cleared here,
                ' which lets a deferred run start.
                mencoderBusy = False
                ' The video is copied out of SubFolder into today's folder, overwriting an earlier
                ' one. It is not copied if the encode left no file.
                If My.Computer.FileSystem.FileExists(System.Environment.CurrentDirectory & "\intervalVideo." & VideoFormatType) Then ' new code. 1/13/2014 
                    My.Computer.FileSystem.CopyFile(System.Environment.CurrentDirectory & "\intervalVideo." & VideoFormatType, movieDirectory & "intervalVideo." & VideoFormatType, True) 'New code. 3/30/2013
                End If
                iCounter = 0
                TimerIntervalVideoCreationDelay.Enabled = False
                FinishUpInterval()
            End If
        Catch ex As Exception
            Form1.ErrorSub = "Form8.TimerIntervalVideoCreationDelay_Tick"
            Form1.ErrorMessage = ex.ToString
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Records the video size and, when Form2 is connected with uploads on and interval mode on,
    ''' sends the video from movieDirectory to Form2.UploadInterval. TimerProgress clears the bar
    ''' 800 ms later.
    ''' </summary>
    Public Sub FinishUpInterval()
        Try
            Dim sOriginalDirectory As String = Form1.FileFolderName
            Dim SourcefileName As String
            TimerProgress.Interval = 800
            TimerProgress.Enabled = True
            SourcefileName = movieDirectory & "intervalVideo." & VideoFormatType  'New code. 3/30/2013
            ' This looks in myPath, the folder of the run before this one, so this first size
            ' comes from that earlier video.
            IntervalVideo = myPath & "\intervalVideo." & VideoFormatType
            If My.Computer.FileSystem.FileExists(IntervalVideo) Then
                videoSize = My.Computer.FileSystem.GetFileInfo(IntervalVideo).Length
            End If
            If (Form2.HostConnected = True And ckbxUploadOn.Checked = True And ckbxIntervalChecked = True) Then
                Form2.UploadFile = SourcefileName  'moved this line from above 'UploadFile' value is used in Form2 file uploading functions
                intervalVideoBoolean = True
                makingIntervalMovie = False
                Form2.TargetPath = Form2.TargetPath.Remove(Form2.TargetPath.LastIndexOf(".")) & "." & VideoFormatType  'New code to replace file extension 1/19/2014
                If (Form2.HostConnected = True And ckbxUploadOn.Checked = True) Then
                    ' Waits, pumping UI messages, until Form2's upload worker is free before
                    ' starting another upload.
                    While Form2.BackgroundWorkerIntervaUpload.IsBusy   'Check for available thread.  Wait for open thread if no thread is available.
                        Application.DoEvents()
                    End While
                    Form2.UploadInterval()  'New code 1/19/2014
                End If
            End If
            ' When this file exists, its size overwrites the one found above.
            IntervalVideo = sOriginalDirectory & "intervalVideo." & VideoFormatType  ' End new code.
            If My.Computer.FileSystem.FileExists(IntervalVideo) Then
                videoSize = My.Computer.FileSystem.GetFileInfo(IntervalVideo).Length.ToString
            End If
        Catch ex As Exception
            Form1.ErrorSub = "Form8.FinishUp"
            Form1.ErrorMessage = ex.ToString
            Form1.WriteErrorLog()
        End Try
    End Sub
    Private Sub TimerProgress_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgress.Tick
        TimerProgress.Enabled = False
        ProgressBar1.Value = 0
    End Sub
    ''' <summary>
    ''' Entry point for the anomaly movie. If an encode is under way, it re-arms Form1's delay timer
    ''' and returns. Otherwise it sets Form1.makingAnomalyMovie, which Prepare_Anomaly_Files needs
    ''' before it starts an encode.
    ''' </summary>
    Public Sub CreateAnomalyMovie()   'New code 9/28/2013
        ' While another movie is encoded in SubFolder, the night movie waits for its delay again.
        If mencoderBusy Then Form1.TimerAnomalyMovieCreateDelay.Enabled = True : Exit Sub
        ProgressBar1.Value = 10
        Form1.makingAnomalyMovie = True
        MovieUpDnInterval.Enabled = False
        myPath = ffName
        ' Must run before Create_anomaly_Movie, because Prepare_Anomaly_Files reads the list_y.txt
        ' written here.
        CreateYesterdaysList()
        Create_anomaly_Movie()
    End Sub
    ''' <summary>
    ''' Writes list_y.txt with yesterday's frames taken after yesterday's sunset. The frames are
    ''' named "image 0.jpg" up to one less than the count of jpg files in topFolder\MM-dd-yyyy.
    ''' </summary>
    Public Sub CreateYesterdaysList()
        Try
            Dim dt As String
            Dim FileName As System.IO.FileInfo
            ' Recomputes sunRise and sunSet for today. Moving sunSet back one day then stands for
            ' yesterday's sunset.
            CalcSunset()  'New code
            Dim fileList As List(Of System.IO.FileInfo) = New List(Of System.IO.FileInfo)
            yDay = Now.AddDays(-1)
            yesterdayFolder = Format(yDay, "MM-dd-yyyy")
            dt = Form1.topFolder & "\" & yesterdayFolder  'Get yesterday's date for matching the folder name.
            If My.Computer.FileSystem.DirectoryExists(dt) Then
                Dim directoryInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(dt)
                fileList.AddRange(directoryInfo.GetFiles("*.jpg"))
                ' If yesterday's folder is missing, numberOfFrames keeps its earlier value and the
                ' loop probes names that do not exist.
                numberOfFrames = fileList.Count
            End If
            Dim iCounter As Integer
            Dim sbY As New System.Text.StringBuilder()
            ydayFrameCount = 0
            For iCounter = 0 To numberOfFrames - 1
                FileName = My.Computer.FileSystem.GetFileInfo(dt & "\image " & iCounter & ".jpg")   'changed 7/8/2013
                ' A missing file reports the earliest possible write time and is left out. For
                ' example, with sunset at 19:42, "image 850.jpg" written yesterday at 20:10 is
                ' kept, and one written at 18:00 is not.
                If Date.Compare(FileName.LastWriteTime, sunSet.AddDays(-1)) > 0 Then   'changed 7/8/2013
                    sbY.AppendLine(dt & "\image " & iCounter & ".jpg")
                End If
            Next
            System.IO.File.WriteAllText(Form1.FileFolderName & "list_y.txt", sbY.ToString())  'Attach yesterday's lines
            ProgressBar1.Value = 20
            ' The frame count is taken back from the file, so it equals the lines kept; an empty
            ' list gives 0.
            numberOfFrames = System.IO.File.ReadAllLines(Form1.FileFolderName & "list_y.txt").Length
            ydayFrameCount = numberOfFrames
        Catch ex As Exception
            Form1.ErrorSub = "Form8.CreateYesterdaysList()"
            Form1.ErrorMessage = ex.ToString
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Same folder and format setup as Create_Interval_Movie, without the frame-count step. The
    ''' stopwatch is restarted again just before the worker starts.
    ''' </summary>
    Public Sub Create_anomaly_Movie()  'New code 9/25/2013
        Try
            image_Name = "image"
            Save_fileName = "image"
            ds_date = Form1.dsDate
            ffName = Form1.topFolder  'five lines new code.  Fixes Today folder creation problem.

            ffName = ffName & "\" & Form1.dsDate & "\"
            If ffName = "" Or Not My.Computer.FileSystem.DirectoryExists(ffName) Then Exit Sub
            ProgressBar1.Value = 30
            If ComboBoxFormat.SelectedIndex = 0 Then VideoFormatType = "mp4" : CodecType = " " : LibraryType = " "
            If ComboBoxFormat.SelectedIndex = 1 Then VideoFormatType = "wmv" : CodecType = " vcodec=wmv2:" : LibraryType = " -of lavf "
            If ComboBoxFormat.SelectedIndex = 2 Then VideoFormatType = "swf" : CodecType = " vcodec=flv:" : LibraryType = " -of lavf "
            If ComboBoxFormat.SelectedIndex = 3 Then VideoFormatType = "avi" : CodecType = " " : LibraryType = " "
            If Not ckbxintervalMovie.Checked Then ckbxIntervalChecked = False
            If ckbxNightMovie.Checked Then ckbxNightTimeChecked = True Else ckbxNightTimeChecked = False  ' New code. 3/4/2012
            swatch.Reset()
            swatch.Start()
            Prepare_Anomaly_Files()
        Catch ex As Exception
            Form1.ErrorSub = "Form8.CreateMovie"
            Form1.ErrorMessage = ex.Message
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds SubFolder and writes list.txt as yesterday's after-sunset lines followed by today's
    ''' frames written before the adjusted sunrise, then starts BackgroundWorkerAnomaly. Nothing is
    ''' encoded unless Form1.makingAnomalyMovie is set.
    ''' </summary>
    Private Sub Prepare_Anomaly_Files()
        Try
            Dim sb As New System.Text.StringBuilder()
            Dim sOriginalDirectory As String = ffName
            Dim dirb As Integer
            Dim iCounter As Integer
            Dim fileInfo As System.IO.FileInfo
            SavedPath = sOriginalDirectory
            ImageFormatType = ".jpg"
            System.Environment.CurrentDirectory = sOriginalDirectory
            Try ' This try block added 8/10/2012
                If System.IO.Directory.Exists(SavedPath & "\SubFolder") Then
                    My.Computer.FileSystem.DeleteDirectory(SavedPath & "\SubFolder", FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
            Catch ex As Exception
            End Try
            If Not System.IO.Directory.Exists(SavedPath & "\SubFolder") Then System.IO.Directory.CreateDirectory(SavedPath & "\SubFolder")
            My.Computer.FileSystem.CopyFile(Application.StartupPath & "\mencoder.exe", sOriginalDirectory & "SubFolder\" & "mencoder.exe", True)
            ProgressBar1.Value = 40
            If Form1.makingAnomalyMovie Then
                FileCountAmount = FileCountAmount + numberOfFrames ' New line 9/26/2013
                myPath = sOriginalDirectory
                ' This counts every file in today's folder, not only jpg files, so the loop below
                ' also tries names past the last frame ("image 0" is the first); a name without a
                ' file is left out.
                dirb = My.Computer.FileSystem.GetDirectoryInfo(sOriginalDirectory).GetFiles.Count()
                tdayFrameCount = 0
                For iCounter = 0 To dirb - 1
                    fileInfo = My.Computer.FileSystem.GetFileInfo(sOriginalDirectory & "\" & image_Name & " " & iCounter & ImageFormatType)
                    ' Today's cutoff is sunrise minus numUpDnBeforeSunrise minutes. For example,
                    ' with sunrise at 06:30 and a margin of 30, a frame written at 05:58 is kept
                    ' and one written at 06:05 is not.
                    If fileInfo.Exists And Date.Compare(fileInfo.LastWriteTime, sunRise.AddMinutes(Convert.ToDouble(-numUpDnBeforeSunrise.Value))) < 0 Then
                        sb.AppendLine(sOriginalDirectory & image_Name & " " & iCounter & ImageFormatType)
                        tdayFrameCount = tdayFrameCount + 1
                    End If
                Next
                ' Yesterday's lines come first and today's are appended, so the video plays in
                ' time order across midnight.
                Dim YesFileName As String = System.IO.File.ReadAllText(Form1.FileFolderName & "list_y.txt")
                System.IO.File.WriteAllText(sOriginalDirectory & "\SubFolder\list.txt", YesFileName)  'save yesterday's lines to list.txt
                System.IO.File.AppendAllText(sOriginalDirectory & "\SubFolder\list.txt", sb.ToString())  'New line 9/26/2013 append today's lines to list.txt
                ' RunWorkerAsync throws on a busy worker, so this pumps UI messages until the
                ' worker is free.
                While BackgroundWorkerAnomaly.IsBusy   'Check for available thread.  Wait for open thread if no thread is available.
                    Application.DoEvents()
                End While
                videoWaitTimeout = True
                ProgressBar1.Value = 50
                swatch.Reset()
                swatch.Start()
                BackgroundWorkerAnomaly.RunWorkerAsync()
            End If
        Catch ex As Exception
            exError = ex.ToString
            Form1.ErrorSub = "Form8.Prepare_Anomaly_Files()"
            Form1.ErrorMessage = ex.ToString
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Same as the interval worker, except the output is named anomalyVideo and no progress is
    ''' reported. It writes the same mencoder2.bat in the same SubFolder and shares the busy check.
    ''' </summary>
    Private Sub BackgroundWorkerAnomaly_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerAnomaly.DoWork
        Try
            Dim sOriginalDirectory As String = ffName
            System.Environment.CurrentDirectory = sOriginalDirectory & "\SubFolder"
            Dim AVname As String = "anomalyVideo"  'video name
            fps = NumericUpDownFramerate.Value
            Dim sb As New System.Text.StringBuilder()

            If VideoFormatType = "mp4" Then
                sb.AppendLine("mencoder mf://@list.txt -mf fps=" & fps & " -o " & AVname & "." & VideoFormatType & " -vf scale=768:512,harddup -of lavf -lavfopts format=mp4 -ovc x264 -sws 9 -x264encopts nocabac:level_idc=30:bframes=0:bitrate=800:threads=auto:turbo=1:global_header:threads=auto:subq=2:frameref=1:partitions=all:trellis=1:chroma_me:me=umh")
            Else
                sb.AppendLine("mencoder mf://@list.txt -mf w=650:h=489:fps=" & fps & ":type=jpg -ovc lavc" & LibraryType & "-lavcopts" & CodecType & "trell -oac copy -o anomalyVideo." & VideoFormatType)
            End If
            System.IO.File.WriteAllText(sOriginalDirectory & "SubFolder\mencoder2.bat", sb.ToString())

            If mencoderBusy Then
                e.Cancel = True
                Exit Sub
            Else
                mencoderBusy = True
                Dim psi As New ProcessStartInfo("cmd", "/c """ & sOriginalDirectory & "SubFolder\mencoder2.bat""")
                psi.WindowStyle = ProcessWindowStyle.Hidden
                Process.Start(psi).WaitForExit()
                backgroundError = False
            End If
        Catch ex As Exception
            backgroundError = True
            exError = ex.ToString
        End Try
    End Sub
    Private Sub BackgroundWorkerAnomaly_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerAnomaly.ProgressChanged
    End Sub
    Private Sub BackgroundWorkerAnomaly_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerAnomaly.RunWorkerCompleted
        ' A refused run is armed for retry on TimerMencoderBusy with this worker in Tag.
        If e.Cancelled Then TimerMencoderBusy.Tag = sender : TimerMencoderBusy.Interval = 15000 : TimerMencoderBusy.Enabled = True : Exit Sub
        swatch.Stop()
        elapsedTime = swatch.ElapsedMilliseconds
        Form6.lblRender.Text = (elapsedTime / 1000) & " sec."
        Try
            ProgressBar1.Value = 80
            If backgroundError Then Form1.ErrorSub = "Form8.BackgroundWorkerAnomaly_RunWorker" : Form1.ErrorMessage = exError : Form1.WriteErrorLog()
            ' Today's folder, from the current directory DoWork left at SubFolder;
            ' TimerAnomalyVideoCreationDelay copies the video there.
            movieDirectory = System.Environment.CurrentDirectory.Replace("SubFolder", "")
            TimerAnomalyVideoCreationDelay.Interval = 100
            TimerAnomalyVideoCreationDelay.Enabled = True
        Catch ex As Exception
            Form1.ErrorSub = "Form8.BackgroundWorkerAnomaly_RunWorkerCompleted"
            Form1.ErrorMessage = ex.ToString
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Same as the interval delay timer, but 300 ticks at 100 ms, about 30 seconds, before the
    ''' video is copied out and FinishUpAnomaly runs.
    ''' </summary>
    Private Sub TimerAnomalyVideoCreationDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAnomalyVideoCreationDelay.Tick
        Try
            aCount += 1
            If aCount = 10 And ProgressBar1.Value < ProgressBar1.Maximum Then
                ProgressBar1.Value = ProgressBar1.Value + 1
                ProgressBar1.Refresh()
                aCount = 0
            End If
            aCounter += 1
            If aCounter = 300 Then
                mencoderBusy = False
                If My.Computer.FileSystem.FileExists(System.Environment.CurrentDirectory & "\anomalyVideo." & VideoFormatType) Then ' added 1/5/2013
                    My.Computer.FileSystem.CopyFile(System.Environment.CurrentDirectory & "\anomalyVideo." & VideoFormatType, movieDirectory & "anomalyVideo." & VideoFormatType, True) 'New code. 3/30/2013
                End If
                aCounter = 0
                TimerAnomalyVideoCreationDelay.Enabled = False
                FinishUpAnomaly()
            End If
        Catch ex As Exception
            Form1.ErrorSub = "Form8.TimerAnomalyVideoCreationDelay_Tick"
            Form1.ErrorMessage = ex.ToString
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' Marks the anomaly movie done and, when Form2 is connected with uploads on, night mode on and
    ''' Form1.makingAnomalyMovie still set, uploads movieDirectory's anomalyVideo through
    ''' Form2.UploadAnomaly.
    ''' </summary>
    Public Sub FinishUpAnomaly()
        Try
            Dim strFile As String
            Dim MoviePath As String
            Dim sOriginalDirectory As String
            ' The relative name resolves against the current directory, which DoWork left at
            ' SubFolder, so this removes the encoder's copy once the timer has copied it out.
            If My.Computer.FileSystem.FileExists("anomalyVideo." & VideoFormatType) Then My.Computer.FileSystem.DeleteFile("anomalyVideo." & VideoFormatType)
            If ckbxIntervalChecked = True And Form1.makingAnomalyMovie = False Then
                My.Computer.FileSystem.RenameFile(movieDirectory & "\anomalyVideo." & VideoFormatType, "anomalyVideo." & VideoFormatType) 'New code 1/16/2014 
            End If
            If My.Computer.FileSystem.FileExists(movieDirectory & "anomalyVideo." & VideoFormatType) And Form1.makingAnomalyMovie = True Then 'New code 1/16/2014 
                anomalyMovieCompleted = True
            End If
            sOriginalDirectory = Form1.FileFolderName
            MoviePath = sOriginalDirectory
            ProgressBar1.Value = 100
            TimerProgress.Interval = 800
            TimerProgress.Enabled = True
            strFile = movieDirectory & "anomalyVideo." & VideoFormatType  'New code 1/21/2014
            MoviePath = myPath & "\anomalyVideo." & VideoFormatType
            If (Form2.HostConnected = True And ckbxUploadOn.Checked = True And ckbxNightTimeChecked = True And Form1.makingAnomalyMovie = True) Then  'New code 1/21/2014
                Dim strTargetPath As String
                Dim idx As Integer        'new code 1/19/2014
                Dim anomalyFile As String
                anomalyFile = movieDirectory & "anomalyVideo." & VideoFormatType   'New code 1/22/2014
                strTargetPath = ServerPathTextBox.Text     'New code. 
                idx = strTargetPath.LastIndexOf("/")       'New code.
                strTargetPath = strTargetPath.Substring(0, idx)       'New code.
                strTargetPath = strTargetPath & "/" & "anomaly." & VideoFormatType       'New code.
                Form2.TargetPath = strTargetPath.Replace("jpg", "mp4")  'New code.
                Form2.UploadFile = anomalyFile 'New code 1/11/2014
                ' Both Form1 flags change before UploadAnomaly is called, so the upload code
                ' already sees the movie as finished.
                Form1.makingAnomalyMovie = False 'This line added 8/2013
                Form1.nightTimeMovieComplete = True
                Form2.UploadAnomaly() 'New code 1/6/2014
            End If
            If My.Computer.FileSystem.FileExists(MoviePath) Then
                videoSize = My.Computer.FileSystem.GetFileInfo(MoviePath).Length.ToString
            End If
        Catch ex As Exception
            Form1.ErrorSub = "Form8.FinishUp"
            Form1.ErrorMessage = ex.ToString
            Form1.WriteErrorLog()
        End Try
    End Sub
    ''' <summary>
    ''' TimerMencoderBusy polls every 15 seconds; its Tag holds the worker whose run was cancelled.
    ''' </summary>
    Private Sub TimerMencoderBusy_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMencoderBusy.Tick
        ' Restarts the worker whose run was cancelled, once the busy flag is clear and that worker
        ' is idle.
        Dim deferred As System.ComponentModel.BackgroundWorker = TimerMencoderBusy.Tag
        If Not mencoderBusy And Not deferred.IsBusy Then
            TimerMencoderBusy.Enabled = False
            deferred.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' The interval is given in minutes and converted to milliseconds, e.g. 5 gives 300000. It is
    ''' set only on a click that checks the box, and the frame-count and interval controls are
    ''' enabled only while the box is checked.
    ''' </summary>
    Private Sub ckbxintervalMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbxintervalMovie.Click
        Try
            ' sender is read late-bound as Object, so the Checked property is resolved at run
            ' time.
            If sender.checked = True Then
                TimerIntervalMovie.Interval = MovieUpDnInterval.Value * 60000
                NumUpDn_FrameCount.Enabled = True
                MovieUpDnInterval.Enabled = True
            End If
            If sender.checked = False Then NumUpDn_FrameCount.Enabled = False : MovieUpDnInterval.Enabled = False
        Catch ex As Exception
            Form1.ErrorSub = "Form8.ckbx_CreateMovie_Click"
            Form1.ErrorMessage = ex.ToString
            Form1.WriteErrorLog()
        End Try
    End Sub
    Private Sub ckbxNightMovie_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbxNightMovie.CheckedChanged
    End Sub
    Private Sub btnColor_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColor.MouseEnter
        ToolTip1.InitialDelay = 50
        ToolTip1.SetToolTip(btnColor, "Select an on-screen text color." & vbCrLf & Form1.dsColor.ToString)
    End Sub
    ''' <summary>
    ''' Recomputes the sun times at once so that the DST choice shows in the labels.
    ''' </summary>
    Private Sub ckbxDST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbxDST.Click
        CalcSunset()
    End Sub
    ''' <summary>
    ''' Shows the capture window: sunrise minus the before-sunrise minutes and sunset plus the
    ''' after-sunset minutes. For example, sunrise at 06:30 with 20 gives 06:10, and sunset at 19:45
    ''' with 15 gives 20:00. Any failure leaves the labels as they were.
    ''' </summary>
    Public Sub AdjustedTimes()  'Added 6/21/2013 to show times on time selection panel
        Try
            lblAdjStart.Text = sunRise.AddMinutes(-numUpDnBeforeSunrise.Value).ToShortTimeString()
            lblAdjStop.Text = sunSet.AddMinutes(nmUpDnAfterSunset.Value).ToShortTimeString()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub nmUpDnAfterSunset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmUpDnAfterSunset.ValueChanged
        AdjustedTimes()
    End Sub
    Private Sub numUpDnBeforeSunrise_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUpDnBeforeSunrise.ValueChanged
        AdjustedTimes()
    End Sub
End Class
