<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form8
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form8))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.comboBxFont = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ckbxDateStamp = New System.Windows.Forms.CheckBox()
        Me.btnColor = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnSfd1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnPlaceholderOfd = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnFetch = New System.Windows.Forms.Button()
        Me.btnExpand = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.rbtnDayandNight = New System.Windows.Forms.RadioButton()
        Me.rbtnNight = New System.Windows.Forms.RadioButton()
        Me.rbtnDaytime = New System.Windows.Forms.RadioButton()
        Me.ButtonConnect_To_Web = New System.Windows.Forms.Button()
        Me.ComboBoxFormat = New System.Windows.Forms.ComboBox()
        Me.ckbxNightMovie = New System.Windows.Forms.CheckBox()
        Me.NumUpDn_FrameCount = New System.Windows.Forms.NumericUpDown()
        Me.ckbxintervalMovie = New System.Windows.Forms.CheckBox()
        Me.MovieUpDnInterval = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownFramerate = New System.Windows.Forms.NumericUpDown()
        Me.ckbxUploadOn = New System.Windows.Forms.CheckBox()
        Me.ckbxautoHostConnect = New System.Windows.Forms.CheckBox()
        Me.ServerPathTextBox = New System.Windows.Forms.TextBox()
        Me.HostnameTextBox = New System.Windows.Forms.TextBox()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.UsernameTextBox = New System.Windows.Forms.TextBox()
        Me.numUpDnBeforeSunrise = New System.Windows.Forms.NumericUpDown()
        Me.nmUpDnAfterSunset = New System.Windows.Forms.NumericUpDown()
        Me.ckbxDST = New System.Windows.Forms.CheckBox()
        Me.tboxLat = New System.Windows.Forms.TextBox()
        Me.tBoxLong = New System.Windows.Forms.TextBox()
        Me.NmUpdDnRetainDays = New System.Windows.Forms.NumericUpDown()
        Me.ckbxdark = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblDarkSeconds = New System.Windows.Forms.Label()
        Me.ProgressBarDark = New System.Windows.Forms.ProgressBar()
        Me.btnDarkFrame = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblAdjStop = New System.Windows.Forms.Label()
        Me.lblAdjStart = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblSunset = New System.Windows.Forms.Label()
        Me.lblSunrise = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.OfdPlaceHolder = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.btnShowPassword = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.WebserverResponseLabel = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.MovieProgressBar = New System.Windows.Forms.ProgressBar()
        Me.OpenFileDialogPlaceholder = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TimerIntervalMovie = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorkerInterval = New System.ComponentModel.BackgroundWorker()
        Me.TimerIntervalVideoCreationDelay = New System.Windows.Forms.Timer(Me.components)
        Me.TimerProgress = New System.Windows.Forms.Timer(Me.components)
        Me.TimerMencoderBusy = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorkerAnomaly = New System.ComponentModel.BackgroundWorker()
        Me.TimerAnomalyVideoCreationDelay = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumUpDn_FrameCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MovieUpDnInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownFramerate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUpDnBeforeSunrise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmUpDnAfterSunset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NmUpdDnRetainDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date Stamp Color:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.comboBxFont)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.ckbxDateStamp)
        Me.GroupBox1.Controls.Add(Me.btnColor)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(20, 134)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(210, 110)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Image Stamp"
        '
        'comboBxFont
        '
        Me.comboBxFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboBxFont.FormattingEnabled = True
        Me.comboBxFont.Items.AddRange(New Object() {"8", "10", "12", "14", "18", "22", "24", "26", "28", "30", "34", "38", "40", "44", "48", "", ""})
        Me.comboBxFont.Location = New System.Drawing.Point(128, 80)
        Me.comboBxFont.Name = "comboBxFont"
        Me.comboBxFont.Size = New System.Drawing.Size(49, 21)
        Me.comboBxFont.TabIndex = 7
        Me.comboBxFont.Text = "40"
        Me.ToolTip1.SetToolTip(Me.comboBxFont, "Adjust size of time stamp font on image.")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(13, 83)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(113, 13)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Date Stamp Font Size:"
        Me.ToolTip1.SetToolTip(Me.Label21, "Adjust size of time stamp font on image.")
        '
        'ckbxDateStamp
        '
        Me.ckbxDateStamp.AutoSize = True
        Me.ckbxDateStamp.Checked = My.MySettings.Default.dateStamp
        Me.ckbxDateStamp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbxDateStamp.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "dateStamp", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxDateStamp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbxDateStamp.Location = New System.Drawing.Point(17, 23)
        Me.ckbxDateStamp.Name = "ckbxDateStamp"
        Me.ckbxDateStamp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckbxDateStamp.Size = New System.Drawing.Size(114, 17)
        Me.ckbxDateStamp.TabIndex = 5
        Me.ckbxDateStamp.Text = "Date Stamp Image"
        Me.ToolTip1.SetToolTip(Me.ckbxDateStamp, "Stamp each image with image data")
        Me.ckbxDateStamp.UseVisualStyleBackColor = True
        '
        'btnColor
        '
        Me.btnColor.Image = CType(resources.GetObject("btnColor.Image"), System.Drawing.Image)
        Me.btnColor.Location = New System.Drawing.Point(112, 44)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(37, 27)
        Me.btnColor.TabIndex = 2
        Me.btnColor.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(463, 393)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = System.Drawing.Color.LimeGreen
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Retain image files for "
        Me.ToolTip1.SetToolTip(Me.Label4, "Set how many days of image folders to retain.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(173, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "days"
        Me.ToolTip1.SetToolTip(Me.Label5, "Set how many days of image folders to retain.")
        '
        'btnSfd1
        '
        Me.btnSfd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSfd1.Image = CType(resources.GetObject("btnSfd1.Image"), System.Drawing.Image)
        Me.btnSfd1.Location = New System.Drawing.Point(147, 21)
        Me.btnSfd1.Name = "btnSfd1"
        Me.btnSfd1.Size = New System.Drawing.Size(29, 23)
        Me.btnSfd1.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnSfd1, "Select file name  and location for acquired images.")
        Me.btnSfd1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Path to image files:"
        Me.ToolTip1.SetToolTip(Me.Label8, "Select file name  and location for acquired images.")
        '
        'btnPlaceholderOfd
        '
        Me.btnPlaceholderOfd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlaceholderOfd.Image = CType(resources.GetObject("btnPlaceholderOfd.Image"), System.Drawing.Image)
        Me.btnPlaceholderOfd.Location = New System.Drawing.Point(147, 52)
        Me.btnPlaceholderOfd.Name = "btnPlaceholderOfd"
        Me.btnPlaceholderOfd.Size = New System.Drawing.Size(29, 23)
        Me.btnPlaceholderOfd.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnPlaceholderOfd, "Set file name and path for a substitute image when camera is off line.")
        Me.btnPlaceholderOfd.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Path to placeholder image:"
        Me.ToolTip1.SetToolTip(Me.Label7, "Set file name and path for a substitute image when camera is off line.")
        '
        'btnFetch
        '
        Me.btnFetch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFetch.Location = New System.Drawing.Point(68, 78)
        Me.btnFetch.Name = "btnFetch"
        Me.btnFetch.Size = New System.Drawing.Size(63, 21)
        Me.btnFetch.TabIndex = 5
        Me.btnFetch.Text = "Fetch"
        Me.ToolTip1.SetToolTip(Me.btnFetch, "Automatically fetch location from web service.")
        Me.btnFetch.UseVisualStyleBackColor = True
        '
        'btnExpand
        '
        Me.btnExpand.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExpand.Location = New System.Drawing.Point(175, 76)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(28, 23)
        Me.btnExpand.TabIndex = 36
        Me.btnExpand.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.btnExpand, "Click to adjust camera start/stop times.")
        Me.btnExpand.UseVisualStyleBackColor = True
        Me.btnExpand.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Password:"
        Me.ToolTip1.SetToolTip(Me.Label10, "Enter host assinged password here")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(13, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Username:"
        Me.ToolTip1.SetToolTip(Me.Label11, "Enter host assigned username here")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 13)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Hostname:"
        Me.ToolTip1.SetToolTip(Me.Label12, "Enter hostname here (i.e. yahoo.com. 203.0.113.84)")
        '
        'rbtnDayandNight
        '
        Me.rbtnDayandNight.AutoSize = True
        Me.rbtnDayandNight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnDayandNight.Location = New System.Drawing.Point(17, 56)
        Me.rbtnDayandNight.Name = "rbtnDayandNight"
        Me.rbtnDayandNight.Size = New System.Drawing.Size(93, 17)
        Me.rbtnDayandNight.TabIndex = 0
        Me.rbtnDayandNight.Text = "Day and Night"
        Me.ToolTip1.SetToolTip(Me.rbtnDayandNight, "Camera takes images 24/7")
        Me.rbtnDayandNight.UseVisualStyleBackColor = True
        '
        'rbtnNight
        '
        Me.rbtnNight.AutoSize = True
        Me.rbtnNight.Checked = True
        Me.rbtnNight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnNight.Location = New System.Drawing.Point(17, 32)
        Me.rbtnNight.Name = "rbtnNight"
        Me.rbtnNight.Size = New System.Drawing.Size(170, 17)
        Me.rbtnNight.TabIndex = 1
        Me.rbtnNight.TabStop = True
        Me.rbtnNight.Text = "Nighttime Only (Sentinal Mode)"
        Me.ToolTip1.SetToolTip(Me.rbtnNight, "Camera takes images only between sunset and sunrise.")
        Me.rbtnNight.UseVisualStyleBackColor = True
        '
        'rbtnDaytime
        '
        Me.rbtnDaytime.AutoSize = True
        Me.rbtnDaytime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnDaytime.Location = New System.Drawing.Point(17, 80)
        Me.rbtnDaytime.Name = "rbtnDaytime"
        Me.rbtnDaytime.Size = New System.Drawing.Size(94, 17)
        Me.rbtnDaytime.TabIndex = 2
        Me.rbtnDaytime.Text = "Day Time Only"
        Me.ToolTip1.SetToolTip(Me.rbtnDaytime, "Camera takes images only during daytime.")
        Me.rbtnDaytime.UseVisualStyleBackColor = True
        '
        'ButtonConnect_To_Web
        '
        Me.ButtonConnect_To_Web.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonConnect_To_Web.Location = New System.Drawing.Point(71, 195)
        Me.ButtonConnect_To_Web.Name = "ButtonConnect_To_Web"
        Me.ButtonConnect_To_Web.Size = New System.Drawing.Size(89, 23)
        Me.ButtonConnect_To_Web.TabIndex = 33
        Me.ButtonConnect_To_Web.Text = "Connect"
        Me.ToolTip1.SetToolTip(Me.ButtonConnect_To_Web, "Click to connect to host.")
        Me.ButtonConnect_To_Web.UseVisualStyleBackColor = True
        '
        'ComboBoxFormat
        '
        Me.ComboBoxFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFormat.FormattingEnabled = True
        Me.ComboBoxFormat.Items.AddRange(New Object() {"Mp4", "WMV", "Flash", "AVI"})
        Me.ComboBoxFormat.Location = New System.Drawing.Point(91, 192)
        Me.ComboBoxFormat.Name = "ComboBoxFormat"
        Me.ComboBoxFormat.Size = New System.Drawing.Size(112, 21)
        Me.ComboBoxFormat.TabIndex = 35
        Me.ComboBoxFormat.Text = "Mp4"
        Me.ToolTip1.SetToolTip(Me.ComboBoxFormat, "Video format type. Mp4 is default.")
        '
        'ckbxNightMovie
        '
        Me.ckbxNightMovie.AutoSize = True
        Me.ckbxNightMovie.Checked = My.MySettings.Default.ntMovie
        Me.ckbxNightMovie.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbxNightMovie.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ntMovie", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxNightMovie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbxNightMovie.Location = New System.Drawing.Point(20, 57)
        Me.ckbxNightMovie.Name = "ckbxNightMovie"
        Me.ckbxNightMovie.Size = New System.Drawing.Size(153, 17)
        Me.ckbxNightMovie.TabIndex = 50
        Me.ckbxNightMovie.Text = "Create ""Night Time"" Movie"
        Me.ToolTip1.SetToolTip(Me.ckbxNightMovie, "Create a movie containing images from sunset of yesterday" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "until sunrise of to" & _
                "day." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Movie will be automatically created at Sunrise when program is in " & _
                """Sentinal"" mode.")
        Me.ckbxNightMovie.UseVisualStyleBackColor = True
        '
        'NumUpDn_FrameCount
        '
        Me.NumUpDn_FrameCount.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "fcValue", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumUpDn_FrameCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumUpDn_FrameCount.Location = New System.Drawing.Point(91, 103)
        Me.NumUpDn_FrameCount.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumUpDn_FrameCount.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumUpDn_FrameCount.Name = "NumUpDn_FrameCount"
        Me.NumUpDn_FrameCount.Size = New System.Drawing.Size(52, 20)
        Me.NumUpDn_FrameCount.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.NumUpDn_FrameCount, "Number of frames to be included in video")
        Me.NumUpDn_FrameCount.Value = My.MySettings.Default.fcValue
        '
        'ckbxintervalMovie
        '
        Me.ckbxintervalMovie.AutoSize = True
        Me.ckbxintervalMovie.Checked = My.MySettings.Default.intervalMovie
        Me.ckbxintervalMovie.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbxintervalMovie.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "intervalMovie", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxintervalMovie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbxintervalMovie.Location = New System.Drawing.Point(20, 30)
        Me.ckbxintervalMovie.Name = "ckbxintervalMovie"
        Me.ckbxintervalMovie.Size = New System.Drawing.Size(127, 17)
        Me.ckbxintervalMovie.TabIndex = 44
        Me.ckbxintervalMovie.Text = "Create Interval Movie"
        Me.ToolTip1.SetToolTip(Me.ckbxintervalMovie, "Create a new movie at the specified interval," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " containing the specifie" & _
                "d number of frames.")
        Me.ckbxintervalMovie.UseVisualStyleBackColor = True
        '
        'MovieUpDnInterval
        '
        Me.MovieUpDnInterval.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "intValue", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.MovieUpDnInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MovieUpDnInterval.Location = New System.Drawing.Point(91, 133)
        Me.MovieUpDnInterval.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.MovieUpDnInterval.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.MovieUpDnInterval.Name = "MovieUpDnInterval"
        Me.MovieUpDnInterval.Size = New System.Drawing.Size(52, 20)
        Me.MovieUpDnInterval.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.MovieUpDnInterval, "How often a new cideo should be created.")
        Me.MovieUpDnInterval.Value = My.MySettings.Default.intValue
        '
        'NumericUpDownFramerate
        '
        Me.NumericUpDownFramerate.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "frameRate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownFramerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownFramerate.Location = New System.Drawing.Point(91, 163)
        Me.NumericUpDownFramerate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownFramerate.Name = "NumericUpDownFramerate"
        Me.NumericUpDownFramerate.Size = New System.Drawing.Size(52, 20)
        Me.NumericUpDownFramerate.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.NumericUpDownFramerate, "Higher frame rate yields a faster movie.")
        Me.NumericUpDownFramerate.Value = My.MySettings.Default.frameRate
        '
        'ckbxUploadOn
        '
        Me.ckbxUploadOn.AutoSize = True
        Me.ckbxUploadOn.Checked = My.MySettings.Default.uploadOn_
        Me.ckbxUploadOn.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "uploadOn_", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxUploadOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbxUploadOn.Location = New System.Drawing.Point(25, 238)
        Me.ckbxUploadOn.Name = "ckbxUploadOn"
        Me.ckbxUploadOn.Size = New System.Drawing.Size(151, 17)
        Me.ckbxUploadOn.TabIndex = 44
        Me.ckbxUploadOn.Text = "Upload images and videos"
        Me.ToolTip1.SetToolTip(Me.ckbxUploadOn, "Upload images and videos to web host.")
        Me.ckbxUploadOn.UseVisualStyleBackColor = True
        '
        'ckbxautoHostConnect
        '
        Me.ckbxautoHostConnect.AutoSize = True
        Me.ckbxautoHostConnect.Checked = My.MySettings.Default.autoConnect
        Me.ckbxautoHostConnect.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "autoConnect", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxautoHostConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbxautoHostConnect.Location = New System.Drawing.Point(25, 264)
        Me.ckbxautoHostConnect.Name = "ckbxautoHostConnect"
        Me.ckbxautoHostConnect.Size = New System.Drawing.Size(181, 17)
        Me.ckbxautoHostConnect.TabIndex = 43
        Me.ckbxautoHostConnect.Text = "Auto connect on program launch"
        Me.ToolTip1.SetToolTip(Me.ckbxautoHostConnect, "Automatically connect to web host next time program is launched." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Do not check this bo" & _
                "x until you have successfully connected to your" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "web host at least once.")
        Me.ckbxautoHostConnect.UseVisualStyleBackColor = True
        '
        'ServerPathTextBox
        '
        Me.ServerPathTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "targetpath_", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ServerPathTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServerPathTextBox.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.ServerPathTextBox.Location = New System.Drawing.Point(76, 107)
        Me.ServerPathTextBox.Name = "ServerPathTextBox"
        Me.ServerPathTextBox.Size = New System.Drawing.Size(111, 20)
        Me.ServerPathTextBox.TabIndex = 40
        Me.ServerPathTextBox.Text = My.MySettings.Default.targetpath_
        Me.ToolTip1.SetToolTip(Me.ServerPathTextBox, "Do not make any changes in this field.")
        '
        'HostnameTextBox
        '
        Me.HostnameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "hstnm", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.HostnameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HostnameTextBox.Location = New System.Drawing.Point(76, 29)
        Me.HostnameTextBox.Name = "HostnameTextBox"
        Me.HostnameTextBox.Size = New System.Drawing.Size(111, 20)
        Me.HostnameTextBox.TabIndex = 30
        Me.HostnameTextBox.Text = My.MySettings.Default.hstnm
        Me.ToolTip1.SetToolTip(Me.HostnameTextBox, "Enter hostname here (i.e. yahoo.com or 203.0.113.84)")
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "pword", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PasswordTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordTextBox.Location = New System.Drawing.Point(76, 81)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(111, 20)
        Me.PasswordTextBox.TabIndex = 32
        Me.PasswordTextBox.Text = My.MySettings.Default.pword
        Me.ToolTip1.SetToolTip(Me.PasswordTextBox, "Enter host assigned password here")
        '
        'UsernameTextBox
        '
        Me.UsernameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "usrname", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.UsernameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameTextBox.Location = New System.Drawing.Point(76, 55)
        Me.UsernameTextBox.Name = "UsernameTextBox"
        Me.UsernameTextBox.Size = New System.Drawing.Size(111, 20)
        Me.UsernameTextBox.TabIndex = 31
        Me.UsernameTextBox.Text = My.MySettings.Default.usrname
        Me.ToolTip1.SetToolTip(Me.UsernameTextBox, "Enter host assigned username here")
        '
        'numUpDnBeforeSunrise
        '
        Me.numUpDnBeforeSunrise.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "beforeSunrise", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.numUpDnBeforeSunrise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUpDnBeforeSunrise.Location = New System.Drawing.Point(46, 166)
        Me.numUpDnBeforeSunrise.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.numUpDnBeforeSunrise.Minimum = New Decimal(New Integer() {120, 0, 0, -2147483648})
        Me.numUpDnBeforeSunrise.Name = "numUpDnBeforeSunrise"
        Me.numUpDnBeforeSunrise.Size = New System.Drawing.Size(57, 20)
        Me.numUpDnBeforeSunrise.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.numUpDnBeforeSunrise, "Negative numbers are allowed if needed.")
        Me.numUpDnBeforeSunrise.Value = My.MySettings.Default.beforeSunrise
        '
        'nmUpDnAfterSunset
        '
        Me.nmUpDnAfterSunset.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "afterSunset", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nmUpDnAfterSunset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmUpDnAfterSunset.Location = New System.Drawing.Point(46, 138)
        Me.nmUpDnAfterSunset.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nmUpDnAfterSunset.Minimum = New Decimal(New Integer() {120, 0, 0, -2147483648})
        Me.nmUpDnAfterSunset.Name = "nmUpDnAfterSunset"
        Me.nmUpDnAfterSunset.Size = New System.Drawing.Size(57, 20)
        Me.nmUpDnAfterSunset.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.nmUpDnAfterSunset, "Negative numbers are allowed if needed.")
        Me.nmUpDnAfterSunset.Value = My.MySettings.Default.afterSunset
        '
        'ckbxDST
        '
        Me.ckbxDST.AutoSize = True
        Me.ckbxDST.Checked = My.MySettings.Default.dstCheck
        Me.ckbxDST.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "dstCheck", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxDST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbxDST.Location = New System.Drawing.Point(147, 42)
        Me.ckbxDST.Name = "ckbxDST"
        Me.ckbxDST.Size = New System.Drawing.Size(70, 17)
        Me.ckbxDST.TabIndex = 4
        Me.ckbxDST.Text = "Use DST"
        Me.ToolTip1.SetToolTip(Me.ckbxDST, "Check during ""Daylight Savings Time""")
        Me.ckbxDST.UseVisualStyleBackColor = True
        '
        'tboxLat
        '
        Me.tboxLat.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "longitude_", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tboxLat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tboxLat.Location = New System.Drawing.Point(68, 52)
        Me.tboxLat.Name = "tboxLat"
        Me.tboxLat.Size = New System.Drawing.Size(63, 20)
        Me.tboxLat.TabIndex = 3
        Me.tboxLat.Text = My.MySettings.Default.longitude_
        Me.ToolTip1.SetToolTip(Me.tboxLat, "Enter Latitiude or click Fetch button to automatically find value.")
        '
        'tBoxLong
        '
        Me.tBoxLong.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "latitude_", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tBoxLong.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBoxLong.Location = New System.Drawing.Point(68, 26)
        Me.tBoxLong.Name = "tBoxLong"
        Me.tBoxLong.Size = New System.Drawing.Size(63, 20)
        Me.tBoxLong.TabIndex = 2
        Me.tBoxLong.Text = My.MySettings.Default.latitude_
        Me.ToolTip1.SetToolTip(Me.tBoxLong, "Enter Longitude or click Fetch button to automatically find value.")
        '
        'NmUpdDnRetainDays
        '
        Me.NmUpdDnRetainDays.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "retain_days", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NmUpdDnRetainDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NmUpdDnRetainDays.Location = New System.Drawing.Point(121, 85)
        Me.NmUpdDnRetainDays.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NmUpdDnRetainDays.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NmUpdDnRetainDays.Name = "NmUpdDnRetainDays"
        Me.NmUpdDnRetainDays.Size = New System.Drawing.Size(49, 20)
        Me.NmUpdDnRetainDays.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.NmUpdDnRetainDays, "Set how many days of image folders to retain.")
        Me.NmUpdDnRetainDays.Value = My.MySettings.Default.retain_days
        '
        'ckbxdark
        '
        Me.ckbxdark.AutoSize = True
        Me.ckbxdark.Checked = My.MySettings.Default.darkSubtract
        Me.ckbxdark.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbxdark.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "darkSubtract", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxdark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbxdark.Location = New System.Drawing.Point(17, 26)
        Me.ckbxdark.Name = "ckbxdark"
        Me.ckbxdark.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckbxdark.Size = New System.Drawing.Size(124, 17)
        Me.ckbxdark.TabIndex = 30
        Me.ckbxdark.Text = "Subtract Dark Frame"
        Me.ToolTip1.SetToolTip(Me.ckbxdark, "Subtract dark frames on each image(recommended)")
        Me.ckbxdark.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblDarkSeconds)
        Me.GroupBox3.Controls.Add(Me.ckbxdark)
        Me.GroupBox3.Controls.Add(Me.ProgressBarDark)
        Me.GroupBox3.Controls.Add(Me.btnDarkFrame)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(20, 250)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(210, 126)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dark Frame"
        '
        'lblDarkSeconds
        '
        Me.lblDarkSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDarkSeconds.Location = New System.Drawing.Point(40, 101)
        Me.lblDarkSeconds.Name = "lblDarkSeconds"
        Me.lblDarkSeconds.Size = New System.Drawing.Size(121, 15)
        Me.lblDarkSeconds.TabIndex = 5
        Me.lblDarkSeconds.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ProgressBarDark
        '
        Me.ProgressBarDark.Location = New System.Drawing.Point(50, 84)
        Me.ProgressBarDark.Maximum = 60
        Me.ProgressBarDark.Name = "ProgressBarDark"
        Me.ProgressBarDark.Size = New System.Drawing.Size(100, 12)
        Me.ProgressBarDark.TabIndex = 5
        Me.ProgressBarDark.Visible = False
        '
        'btnDarkFrame
        '
        Me.btnDarkFrame.Enabled = False
        Me.btnDarkFrame.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDarkFrame.Location = New System.Drawing.Point(50, 56)
        Me.btnDarkFrame.Name = "btnDarkFrame"
        Me.btnDarkFrame.Size = New System.Drawing.Size(100, 21)
        Me.btnDarkFrame.TabIndex = 29
        Me.btnDarkFrame.Text = "Create Dark Frame"
        Me.btnDarkFrame.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbtnDaytime)
        Me.GroupBox4.Controls.Add(Me.rbtnDayandNight)
        Me.GroupBox4.Controls.Add(Me.rbtnNight)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(250, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(224, 116)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Operation Mode"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnSfd1)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.btnPlaceholderOfd)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.NmUpdDnRetainDays)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(20, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(210, 116)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Image Files"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Panel1)
        Me.GroupBox6.Controls.Add(Me.lblAdjStop)
        Me.GroupBox6.Controls.Add(Me.lblAdjStart)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.numUpDnBeforeSunrise)
        Me.GroupBox6.Controls.Add(Me.nmUpDnAfterSunset)
        Me.GroupBox6.Controls.Add(Me.lblSunset)
        Me.GroupBox6.Controls.Add(Me.btnExpand)
        Me.GroupBox6.Controls.Add(Me.lblSunrise)
        Me.GroupBox6.Controls.Add(Me.btnFetch)
        Me.GroupBox6.Controls.Add(Me.ckbxDST)
        Me.GroupBox6.Controls.Add(Me.tboxLat)
        Me.GroupBox6.Controls.Add(Me.tBoxLong)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(250, 134)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(224, 242)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Dusk/Dawn Settings"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(0, 126)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(223, 2)
        Me.Panel1.TabIndex = 47
        '
        'lblAdjStop
        '
        Me.lblAdjStop.AutoSize = True
        Me.lblAdjStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdjStop.Location = New System.Drawing.Point(109, 195)
        Me.lblAdjStop.Name = "lblAdjStop"
        Me.lblAdjStop.Size = New System.Drawing.Size(0, 13)
        Me.lblAdjStop.TabIndex = 46
        '
        'lblAdjStart
        '
        Me.lblAdjStart.AutoSize = True
        Me.lblAdjStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdjStart.Location = New System.Drawing.Point(109, 217)
        Me.lblAdjStart.Name = "lblAdjStart"
        Me.lblAdjStart.Size = New System.Drawing.Size(0, 13)
        Me.lblAdjStart.TabIndex = 45
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 195)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(105, 13)
        Me.Label26.TabIndex = 44
        Me.Label26.Text = "Adjusted Start Time: "
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 217)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(105, 13)
        Me.Label25.TabIndex = 43
        Me.Label25.Text = "Adjusted Stop Time: "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(109, 169)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "min. before Sunrise"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(109, 141)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 13)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "min. after Sunset"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 168)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 13)
        Me.Label23.TabIndex = 40
        Me.Label23.Text = "Stop:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(8, 140)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 13)
        Me.Label24.TabIndex = 39
        Me.Label24.Text = "Start:"
        '
        'lblSunset
        '
        Me.lblSunset.AutoSize = True
        Me.lblSunset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSunset.Location = New System.Drawing.Point(8, 107)
        Me.lblSunset.Name = "lblSunset"
        Me.lblSunset.Size = New System.Drawing.Size(66, 13)
        Me.lblSunset.TabIndex = 7
        Me.lblSunset.Text = "Sunset: N/A"
        '
        'lblSunrise
        '
        Me.lblSunrise.AutoSize = True
        Me.lblSunrise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSunrise.Location = New System.Drawing.Point(124, 107)
        Me.lblSunrise.Name = "lblSunrise"
        Me.lblSunrise.Size = New System.Drawing.Size(68, 13)
        Me.lblSunrise.TabIndex = 6
        Me.lblSunrise.Text = "Sunrise: N/A"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Latitude:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Longitude:"
        '
        'OfdPlaceHolder
        '
        Me.OfdPlaceHolder.FileName = "OfdPlaceHolder"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ckbxUploadOn)
        Me.GroupBox7.Controls.Add(Me.ckbxautoHostConnect)
        Me.GroupBox7.Controls.Add(Me.btnShowPassword)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.WebserverResponseLabel)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.ServerPathTextBox)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.HostnameTextBox)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.PasswordTextBox)
        Me.GroupBox7.Controls.Add(Me.UsernameTextBox)
        Me.GroupBox7.Controls.Add(Me.ButtonConnect_To_Web)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.MovieProgressBar)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(494, 12)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(231, 364)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "FTP Settings"
        '
        'btnShowPassword
        '
        Me.btnShowPassword.Image = CType(resources.GetObject("btnShowPassword.Image"), System.Drawing.Image)
        Me.btnShowPassword.Location = New System.Drawing.Point(191, 80)
        Me.btnShowPassword.Name = "btnShowPassword"
        Me.btnShowPassword.Size = New System.Drawing.Size(26, 23)
        Me.btnShowPassword.TabIndex = 42
        Me.btnShowPassword.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 110)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Host Path:"
        '
        'WebserverResponseLabel
        '
        Me.WebserverResponseLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebserverResponseLabel.Location = New System.Drawing.Point(33, 178)
        Me.WebserverResponseLabel.Name = "WebserverResponseLabel"
        Me.WebserverResponseLabel.Size = New System.Drawing.Size(164, 13)
        Me.WebserverResponseLabel.TabIndex = 36
        Me.WebserverResponseLabel.Text = "Not Connected"
        Me.WebserverResponseLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(73, 138)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Upload Progress"
        '
        'MovieProgressBar
        '
        Me.MovieProgressBar.Location = New System.Drawing.Point(61, 154)
        Me.MovieProgressBar.Name = "MovieProgressBar"
        Me.MovieProgressBar.Size = New System.Drawing.Size(109, 12)
        Me.MovieProgressBar.TabIndex = 34
        '
        'OpenFileDialogPlaceholder
        '
        Me.OpenFileDialogPlaceholder.FileName = "OpenFileDialog1"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ckbxNightMovie)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.Controls.Add(Me.ProgressBar1)
        Me.GroupBox8.Controls.Add(Me.NumUpDn_FrameCount)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.ckbxintervalMovie)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Controls.Add(Me.MovieUpDnInterval)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.Label19)
        Me.GroupBox8.Controls.Add(Me.NumericUpDownFramerate)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Controls.Add(Me.ComboBoxFormat)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(745, 12)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(234, 364)
        Me.GroupBox8.TabIndex = 11
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Video Settings"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(17, 226)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Progress:"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(92, 227)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 12)
        Me.ProgressBar1.TabIndex = 48
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(17, 105)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 13)
        Me.Label15.TabIndex = 45
        Me.Label15.Text = "Frame Count:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(149, 165)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "frames/second"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(149, 135)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "minutes"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(17, 135)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 39
        Me.Label18.Text = "Interval:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(17, 165)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 13)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "Frame Rate:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(17, 195)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 13)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "Format:"
        '
        'BackgroundWorkerInterval
        '
        Me.BackgroundWorkerInterval.WorkerReportsProgress = True
        Me.BackgroundWorkerInterval.WorkerSupportsCancellation = True
        '
        'BackgroundWorkerAnomaly
        '
        Me.BackgroundWorkerAnomaly.WorkerReportsProgress = True
        Me.BackgroundWorkerAnomaly.WorkerSupportsCancellation = True
        '
        'Form8
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 431)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form8"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Program Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumUpDn_FrameCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MovieUpDnInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownFramerate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUpDnBeforeSunrise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmUpDnAfterSunset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NmUpdDnRetainDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDarkFrame As System.Windows.Forms.Button
    Friend WithEvents ProgressBarDark As System.Windows.Forms.ProgressBar
    Friend WithEvents ckbxDateStamp As System.Windows.Forms.CheckBox
    Friend WithEvents ckbxdark As System.Windows.Forms.CheckBox
    Friend WithEvents lblDarkSeconds As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnDayandNight As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNight As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NmUpdDnRetainDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ckbxDST As System.Windows.Forms.CheckBox
    Friend WithEvents tboxLat As System.Windows.Forms.TextBox
    Friend WithEvents tBoxLong As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnFetch As System.Windows.Forms.Button
    Friend WithEvents lblSunset As System.Windows.Forms.Label
    Friend WithEvents lblSunrise As System.Windows.Forms.Label
    Friend WithEvents btnPlaceholderOfd As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents OfdPlaceHolder As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnSfd1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnShowPassword As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents WebserverResponseLabel As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ServerPathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents HostnameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UsernameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ButtonConnect_To_Web As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents MovieProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents ckbxautoHostConnect As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialogPlaceholder As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ckbxUploadOn As System.Windows.Forms.CheckBox
    Friend WithEvents btnExpand As System.Windows.Forms.Button
    Friend WithEvents rbtnDaytime As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ckbxNightMovie As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents NumUpDn_FrameCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ckbxintervalMovie As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents MovieUpDnInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownFramerate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFormat As System.Windows.Forms.ComboBox
    Friend WithEvents TimerIntervalMovie As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorkerInterval As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerIntervalVideoCreationDelay As System.Windows.Forms.Timer
    Friend WithEvents TimerProgress As System.Windows.Forms.Timer
    Friend WithEvents TimerMencoderBusy As System.Windows.Forms.Timer
    Friend WithEvents comboBxFont As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents numUpDnBeforeSunrise As System.Windows.Forms.NumericUpDown
    Friend WithEvents nmUpDnAfterSunset As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAdjStop As System.Windows.Forms.Label
    Friend WithEvents lblAdjStart As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BackgroundWorkerAnomaly As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerAnomalyVideoCreationDelay As System.Windows.Forms.Timer
End Class
