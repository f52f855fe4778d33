Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox_FrameSize = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Devices = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ckbxAutoSeq = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ckcbxAutoConnectCamera = New System.Windows.Forms.CheckBox()
        Me.ckbxFullAuto = New System.Windows.Forms.CheckBox()
        Me.btnSet = New System.Windows.Forms.Button()
        Me.lblGain = New System.Windows.Forms.Label()
        Me.lblExp = New System.Windows.Forms.Label()
        Me.checkBoxGain = New System.Windows.Forms.CheckBox()
        Me.checkBoxExposure = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.trackBarGain = New System.Windows.Forms.TrackBar()
        Me.trackBarExposure = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_Connect = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonSnapshot = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonprogSetting = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonAdvanced = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonViewer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTextBoxZoomRatio = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButtonReset = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonZoomPreview = New System.Windows.Forms.ToolStripButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.lblDaytime = New System.Windows.Forms.Label()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.lblSnapTimer = New System.Windows.Forms.Label()
        Me.IcImagingControl1 = New TIS.Imaging.ICImagingControl()
        Me.progBarExposure = New System.Windows.Forms.ProgressBar()
        Me.WebserverResponseLabel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button_Snaphot = New System.Windows.Forms.Button()
        Me.MovieProgressBar = New System.Windows.Forms.ProgressBar()
        Me.NumericUpDown_Interval = New System.Windows.Forms.NumericUpDown()
        Me.Button_StartSequence = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LabelGain = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TimerSnapshotDelay = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemProgramSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemAdvanced = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemViewer = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.TimerClock = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer_Sequence = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TimerExposureProgressBar = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDeleteDelay = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDarkExposure = New System.Windows.Forms.Timer(Me.components)
        Me.TimerExposureBarDelay = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDuskDawn = New System.Windows.Forms.Timer(Me.components)
        Me.TimerPlaceHolderDelay = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAnomalyMovieCreateDelay = New System.Windows.Forms.Timer(Me.components)
        Me.TimerIdle = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TimerStartCamera = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorkerImageProcess = New System.ComponentModel.BackgroundWorker()
        Me.TimerSnap = New System.Windows.Forms.Timer(Me.components)
        Me.TimerZoomIn = New System.Windows.Forms.Timer(Me.components)
        Me.TimerZoomOut = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.trackBarGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBarExposure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.IcImagingControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Interval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Capture Device:"
        '
        'ComboBox_FrameSize
        '
        Me.ComboBox_FrameSize.FormattingEnabled = True
        Me.ComboBox_FrameSize.Location = New System.Drawing.Point(15, 75)
        Me.ComboBox_FrameSize.Name = "ComboBox_FrameSize"
        Me.ComboBox_FrameSize.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_FrameSize.TabIndex = 1
        Me.ComboBox_FrameSize.Text = "160x120"
        '
        'ComboBox_Devices
        '
        Me.ComboBox_Devices.FormattingEnabled = True
        Me.ComboBox_Devices.Location = New System.Drawing.Point(13, 29)
        Me.ComboBox_Devices.Name = "ComboBox_Devices"
        Me.ComboBox_Devices.Size = New System.Drawing.Size(149, 21)
        Me.ComboBox_Devices.TabIndex = 0
        Me.ComboBox_Devices.Text = "Select camera"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 73.18182!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.81818!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 1, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.17191!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.82809!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(962, 612)
        Me.TableLayoutPanel1.TabIndex = 32
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ckbxAutoSeq)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ckcbxAutoConnectCamera)
        Me.GroupBox2.Controls.Add(Me.ckbxFullAuto)
        Me.GroupBox2.Controls.Add(Me.btnSet)
        Me.GroupBox2.Controls.Add(Me.lblGain)
        Me.GroupBox2.Controls.Add(Me.lblExp)
        Me.GroupBox2.Controls.Add(Me.checkBoxGain)
        Me.GroupBox2.Controls.Add(Me.checkBoxExposure)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.trackBarGain)
        Me.GroupBox2.Controls.Add(Me.trackBarExposure)
        Me.GroupBox2.Controls.Add(Me.ComboBox_FrameSize)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Devices)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Button_Connect)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(3, 505)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(698, 104)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        '
        'ckbxAutoSeq
        '
        Me.ckbxAutoSeq.AutoSize = True
        Me.ckbxAutoSeq.Checked = My.MySettings.Default.auto_seq
        Me.ckbxAutoSeq.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "auto_seq", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxAutoSeq.Location = New System.Drawing.Point(191, 81)
        Me.ckbxAutoSeq.Name = "ckbxAutoSeq"
        Me.ckbxAutoSeq.Size = New System.Drawing.Size(121, 17)
        Me.ckbxAutoSeq.TabIndex = 40
        Me.ckbxAutoSeq.Text = "Auto start sequence"
        Me.ckbxAutoSeq.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(544, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "sec."
        '
        'ckcbxAutoConnectCamera
        '
        Me.ckcbxAutoConnectCamera.AutoSize = True
        Me.ckcbxAutoConnectCamera.Checked = My.MySettings.Default.autoConnectCam
        Me.ckcbxAutoConnectCamera.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "autoConnectCam", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckcbxAutoConnectCamera.Location = New System.Drawing.Point(191, 60)
        Me.ckcbxAutoConnectCamera.Name = "ckcbxAutoConnectCamera"
        Me.ckcbxAutoConnectCamera.Size = New System.Drawing.Size(140, 17)
        Me.ckcbxAutoConnectCamera.TabIndex = 38
        Me.ckcbxAutoConnectCamera.Text = "Auto connect on launch"
        Me.ckcbxAutoConnectCamera.UseVisualStyleBackColor = True
        '
        'ckbxFullAuto
        '
        Me.ckbxFullAuto.AutoSize = True
        Me.ckbxFullAuto.Checked = True
        Me.ckbxFullAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbxFullAuto.Enabled = False
        Me.ckbxFullAuto.Location = New System.Drawing.Point(578, 78)
        Me.ckbxFullAuto.Name = "ckbxFullAuto"
        Me.ckbxFullAuto.Size = New System.Drawing.Size(114, 17)
        Me.ckbxFullAuto.TabIndex = 37
        Me.ckbxFullAuto.Text = "Full Auto Exposure"
        Me.ckbxFullAuto.UseVisualStyleBackColor = True
        '
        'btnSet
        '
        Me.btnSet.Enabled = False
        Me.btnSet.Location = New System.Drawing.Point(638, 29)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(44, 23)
        Me.btnSet.TabIndex = 36
        Me.btnSet.Text = "Set"
        Me.btnSet.UseVisualStyleBackColor = True
        Me.btnSet.Visible = False
        '
        'lblGain
        '
        Me.lblGain.AutoSize = True
        Me.lblGain.Location = New System.Drawing.Point(526, 49)
        Me.lblGain.Name = "lblGain"
        Me.lblGain.Size = New System.Drawing.Size(13, 13)
        Me.lblGain.TabIndex = 35
        Me.lblGain.Text = "0"
        '
        'lblExp
        '
        Me.lblExp.AutoSize = True
        Me.lblExp.Location = New System.Drawing.Point(526, 17)
        Me.lblExp.Name = "lblExp"
        Me.lblExp.Size = New System.Drawing.Size(13, 13)
        Me.lblExp.TabIndex = 34
        Me.lblExp.Text = "2"
        '
        'checkBoxGain
        '
        Me.checkBoxGain.AutoSize = True
        Me.checkBoxGain.Enabled = False
        Me.checkBoxGain.Location = New System.Drawing.Point(578, 48)
        Me.checkBoxGain.Name = "checkBoxGain"
        Me.checkBoxGain.Size = New System.Drawing.Size(48, 17)
        Me.checkBoxGain.TabIndex = 33
        Me.checkBoxGain.Text = "Auto"
        Me.checkBoxGain.UseVisualStyleBackColor = True
        Me.checkBoxGain.Visible = False
        '
        'checkBoxExposure
        '
        Me.checkBoxExposure.AutoSize = True
        Me.checkBoxExposure.Enabled = False
        Me.checkBoxExposure.Location = New System.Drawing.Point(578, 17)
        Me.checkBoxExposure.Name = "checkBoxExposure"
        Me.checkBoxExposure.Size = New System.Drawing.Size(48, 17)
        Me.checkBoxExposure.TabIndex = 32
        Me.checkBoxExposure.Text = "Auto"
        Me.checkBoxExposure.UseVisualStyleBackColor = True
        Me.checkBoxExposure.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(336, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Gain:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(336, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Exposure:"
        '
        'trackBarGain
        '
        Me.trackBarGain.Enabled = False
        Me.trackBarGain.Location = New System.Drawing.Point(389, 47)
        Me.trackBarGain.Maximum = 48
        Me.trackBarGain.Name = "trackBarGain"
        Me.trackBarGain.Size = New System.Drawing.Size(139, 45)
        Me.trackBarGain.TabIndex = 29
        Me.trackBarGain.Value = 1
        '
        'trackBarExposure
        '
        Me.trackBarExposure.Enabled = False
        Me.trackBarExposure.Location = New System.Drawing.Point(389, 12)
        Me.trackBarExposure.Maximum = 60
        Me.trackBarExposure.Name = "trackBarExposure"
        Me.trackBarExposure.Size = New System.Drawing.Size(139, 45)
        Me.trackBarExposure.TabIndex = 28
        Me.trackBarExposure.Value = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Frame Size:"
        '
        'Button_Connect
        '
        Me.Button_Connect.Enabled = False
        Me.Button_Connect.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Connect.Location = New System.Drawing.Point(191, 28)
        Me.Button_Connect.Name = "Button_Connect"
        Me.Button_Connect.Size = New System.Drawing.Size(99, 23)
        Me.Button_Connect.TabIndex = 3
        Me.Button_Connect.Text = "Connect To Camera"
        Me.Button_Connect.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripButton, Me.ToolStripSeparator9, Me.ToolStripButtonSnapshot, Me.ToolStripSeparator7, Me.ToolStripButtonprogSetting, Me.ToolStripSeparator8, Me.ToolStripButtonAdvanced, Me.ToolStripSeparator10, Me.ToolStripButtonViewer, Me.ToolStripSeparator11, Me.HelpToolStripButton, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.ToolStripSeparator5, Me.ToolStripButtonZoomOut, Me.ToolStripButtonZoomIn, Me.ToolStripTextBoxZoomRatio, Me.ToolStripButtonReset, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripSeparator3, Me.ToolStripButtonZoomPreview})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(459, 25)
        Me.ToolStrip1.TabIndex = 31
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonSnapshot
        '
        Me.ToolStripButtonSnapshot.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSnapshot.Enabled = False
        Me.ToolStripButtonSnapshot.Image = CType(resources.GetObject("ToolStripButtonSnapshot.Image"), System.Drawing.Image)
        Me.ToolStripButtonSnapshot.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSnapshot.Name = "ToolStripButtonSnapshot"
        Me.ToolStripButtonSnapshot.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonSnapshot.Text = "Start Sequence"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonprogSetting
        '
        Me.ToolStripButtonprogSetting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonprogSetting.Image = CType(resources.GetObject("ToolStripButtonprogSetting.Image"), System.Drawing.Image)
        Me.ToolStripButtonprogSetting.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonprogSetting.Name = "ToolStripButtonprogSetting"
        Me.ToolStripButtonprogSetting.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonprogSetting.Text = "Program Settings"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonAdvanced
        '
        Me.ToolStripButtonAdvanced.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAdvanced.Image = CType(resources.GetObject("ToolStripButtonAdvanced.Image"), System.Drawing.Image)
        Me.ToolStripButtonAdvanced.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAdvanced.Name = "ToolStripButtonAdvanced"
        Me.ToolStripButtonAdvanced.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonAdvanced.ToolTipText = "Advanced Settings"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonViewer
        '
        Me.ToolStripButtonViewer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonViewer.Image = CType(resources.GetObject("ToolStripButtonViewer.Image"), System.Drawing.Image)
        Me.ToolStripButtonViewer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonViewer.Name = "ToolStripButtonViewer"
        Me.ToolStripButtonViewer.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonViewer.Text = "Viewer/Editor"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "He&lp"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(20, 22)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonZoomOut
        '
        Me.ToolStripButtonZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonZoomOut.Image = CType(resources.GetObject("ToolStripButtonZoomOut.Image"), System.Drawing.Image)
        Me.ToolStripButtonZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonZoomOut.Name = "ToolStripButtonZoomOut"
        Me.ToolStripButtonZoomOut.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonZoomOut.ToolTipText = "Zoom Out" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Hold mouse down to repeat)"
        '
        'ToolStripButtonZoomIn
        '
        Me.ToolStripButtonZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonZoomIn.Image = CType(resources.GetObject("ToolStripButtonZoomIn.Image"), System.Drawing.Image)
        Me.ToolStripButtonZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonZoomIn.Name = "ToolStripButtonZoomIn"
        Me.ToolStripButtonZoomIn.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonZoomIn.ToolTipText = "Zoom In" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Hold mouse down to repeat)"
        '
        'ToolStripTextBoxZoomRatio
        '
        Me.ToolStripTextBoxZoomRatio.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripTextBoxZoomRatio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBoxZoomRatio.Name = "ToolStripTextBoxZoomRatio"
        Me.ToolStripTextBoxZoomRatio.ReadOnly = True
        Me.ToolStripTextBoxZoomRatio.Size = New System.Drawing.Size(40, 25)
        Me.ToolStripTextBoxZoomRatio.Text = "0%"
        Me.ToolStripTextBoxZoomRatio.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolStripButtonReset
        '
        Me.ToolStripButtonReset.AutoSize = False
        Me.ToolStripButtonReset.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripButtonReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonReset.Image = CType(resources.GetObject("ToolStripButtonReset.Image"), System.Drawing.Image)
        Me.ToolStripButtonReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonReset.Name = "ToolStripButtonReset"
        Me.ToolStripButtonReset.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripButtonReset.Text = "Reset"
        Me.ToolStripButtonReset.ToolTipText = "Reset zoom to zero"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(20, 22)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonZoomPreview
        '
        Me.ToolStripButtonZoomPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonZoomPreview.Image = CType(resources.GetObject("ToolStripButtonZoomPreview.Image"), System.Drawing.Image)
        Me.ToolStripButtonZoomPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonZoomPreview.Name = "ToolStripButtonZoomPreview"
        Me.ToolStripButtonZoomPreview.Size = New System.Drawing.Size(87, 22)
        Me.ToolStripButtonZoomPreview.Text = "Zoom Preview"
        Me.ToolStripButtonZoomPreview.ToolTipText = "Zoom Preview"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(707, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(252, 157)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.lblDaytime)
        Me.GroupBox1.Controls.Add(Me.btnStop)
        Me.GroupBox1.Controls.Add(Me.lblSnapTimer)
        Me.GroupBox1.Controls.Add(Me.IcImagingControl1)
        Me.GroupBox1.Controls.Add(Me.progBarExposure)
        Me.GroupBox1.Controls.Add(Me.WebserverResponseLabel)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Button_Snaphot)
        Me.GroupBox1.Controls.Add(Me.MovieProgressBar)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown_Interval)
        Me.GroupBox1.Controls.Add(Me.Button_StartSequence)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(707, 191)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(252, 308)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(19, 251)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = ".."
        Me.Label14.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(22, 283)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(64, 17)
        Me.CheckBox1.TabIndex = 31
        Me.CheckBox1.Text = "Daytime"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'lblDaytime
        '
        Me.lblDaytime.AutoSize = True
        Me.lblDaytime.Location = New System.Drawing.Point(19, 234)
        Me.lblDaytime.Name = "lblDaytime"
        Me.lblDaytime.Size = New System.Drawing.Size(45, 13)
        Me.lblDaytime.TabIndex = 33
        Me.lblDaytime.Text = "Label13"
        Me.lblDaytime.Visible = False
        '
        'btnStop
        '
        Me.btnStop.Enabled = False
        Me.btnStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.Location = New System.Drawing.Point(22, 78)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(88, 23)
        Me.btnStop.TabIndex = 32
        Me.btnStop.Text = "Stop Sequence"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'lblSnapTimer
        '
        Me.lblSnapTimer.Location = New System.Drawing.Point(35, 139)
        Me.lblSnapTimer.Name = "lblSnapTimer"
        Me.lblSnapTimer.Size = New System.Drawing.Size(170, 18)
        Me.lblSnapTimer.TabIndex = 31
        Me.lblSnapTimer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'IcImagingControl1
        '
        Me.IcImagingControl1.BackColor = System.Drawing.Color.White
        Me.IcImagingControl1.DeviceListChangedExecutionMode = TIS.Imaging.EventExecutionMode.Invoke
        Me.IcImagingControl1.DeviceLostExecutionMode = TIS.Imaging.EventExecutionMode.AsyncInvoke
        Me.IcImagingControl1.ImageAvailableExecutionMode = TIS.Imaging.EventExecutionMode.MultiThreaded
        Me.IcImagingControl1.LiveDisplayPosition = New System.Drawing.Point(0, 0)
        Me.IcImagingControl1.Location = New System.Drawing.Point(220, 281)
        Me.IcImagingControl1.Name = "IcImagingControl1"
        Me.IcImagingControl1.Size = New System.Drawing.Size(11, 22)
        Me.IcImagingControl1.TabIndex = 6
        Me.IcImagingControl1.Visible = False
        '
        'progBarExposure
        '
        Me.progBarExposure.Location = New System.Drawing.Point(77, 19)
        Me.progBarExposure.Name = "progBarExposure"
        Me.progBarExposure.Size = New System.Drawing.Size(100, 10)
        Me.progBarExposure.TabIndex = 25
        '
        'WebserverResponseLabel
        '
        Me.WebserverResponseLabel.Location = New System.Drawing.Point(42, 206)
        Me.WebserverResponseLabel.Name = "WebserverResponseLabel"
        Me.WebserverResponseLabel.Size = New System.Drawing.Size(164, 13)
        Me.WebserverResponseLabel.TabIndex = 16
        Me.WebserverResponseLabel.Text = "Not Connected"
        Me.WebserverResponseLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Interval (seconds):"
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(85, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Upload Progress"
        '
        'Button_Snaphot
        '
        Me.Button_Snaphot.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Snaphot.Location = New System.Drawing.Point(83, 41)
        Me.Button_Snaphot.Name = "Button_Snaphot"
        Me.Button_Snaphot.Size = New System.Drawing.Size(88, 23)
        Me.Button_Snaphot.TabIndex = 4
        Me.Button_Snaphot.Text = "Snapshot"
        Me.Button_Snaphot.UseVisualStyleBackColor = True
        Me.Button_Snaphot.Visible = False
        '
        'MovieProgressBar
        '
        Me.MovieProgressBar.Location = New System.Drawing.Point(73, 185)
        Me.MovieProgressBar.Name = "MovieProgressBar"
        Me.MovieProgressBar.Size = New System.Drawing.Size(109, 12)
        Me.MovieProgressBar.TabIndex = 13
        '
        'NumericUpDown_Interval
        '
        Me.NumericUpDown_Interval.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "interval_value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDown_Interval.Location = New System.Drawing.Point(156, 113)
        Me.NumericUpDown_Interval.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDown_Interval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_Interval.Name = "NumericUpDown_Interval"
        Me.NumericUpDown_Interval.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown_Interval.TabIndex = 11
        Me.NumericUpDown_Interval.Value = My.MySettings.Default.interval_value
        Me.NumericUpDown_Interval.Visible = False
        '
        'Button_StartSequence
        '
        Me.Button_StartSequence.Enabled = False
        Me.Button_StartSequence.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_StartSequence.Location = New System.Drawing.Point(143, 78)
        Me.Button_StartSequence.Name = "Button_StartSequence"
        Me.Button_StartSequence.Size = New System.Drawing.Size(88, 23)
        Me.Button_StartSequence.TabIndex = 9
        Me.Button_StartSequence.Text = "Start Sequence"
        Me.Button_StartSequence.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 28)
        Me.Panel1.Name = "Panel1"
        Me.TableLayoutPanel1.SetRowSpan(Me.Panel1, 2)
        Me.Panel1.Size = New System.Drawing.Size(698, 471)
        Me.Panel1.TabIndex = 32
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Image = My.Resources.Resources.SkyEyeII_logo_1
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(698, 471)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(707, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(252, 16)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Preview Window"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LabelGain)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(707, 505)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(252, 104)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        '
        'LabelGain
        '
        Me.LabelGain.AutoSize = True
        Me.LabelGain.Location = New System.Drawing.Point(13, 80)
        Me.LabelGain.Name = "LabelGain"
        Me.LabelGain.Size = New System.Drawing.Size(0, 13)
        Me.LabelGain.TabIndex = 31
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 13)
        Me.Label11.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 13)
        Me.Label8.TabIndex = 27
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 13)
        Me.Label12.TabIndex = 30
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 13)
        Me.Label9.TabIndex = 28
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripMenuItem_edit, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(962, 24)
        Me.MenuStrip1.TabIndex = 33
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemProgramSettings, Me.ToolStripSeparator4, Me.ToolStripMenuItemAdvanced})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(61, 20)
        Me.ToolStripMenuItem1.Text = "&Settings"
        '
        'ToolStripMenuItemProgramSettings
        '
        Me.ToolStripMenuItemProgramSettings.Image = My.Resources.Resources.addDLgadget_icon
        Me.ToolStripMenuItemProgramSettings.Name = "ToolStripMenuItemProgramSettings"
        Me.ToolStripMenuItemProgramSettings.Size = New System.Drawing.Size(172, 22)
        Me.ToolStripMenuItemProgramSettings.Text = "&Program Settings"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(169, 6)
        '
        'ToolStripMenuItemAdvanced
        '
        Me.ToolStripMenuItemAdvanced.Image = CType(resources.GetObject("ToolStripMenuItemAdvanced.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemAdvanced.Name = "ToolStripMenuItemAdvanced"
        Me.ToolStripMenuItemAdvanced.Size = New System.Drawing.Size(172, 22)
        Me.ToolStripMenuItemAdvanced.Text = "&Advanced Settings"
        '
        'ToolStripMenuItem_edit
        '
        Me.ToolStripMenuItem_edit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemViewer})
        Me.ToolStripMenuItem_edit.Name = "ToolStripMenuItem_edit"
        Me.ToolStripMenuItem_edit.Size = New System.Drawing.Size(61, 20)
        Me.ToolStripMenuItem_edit.Text = "&Options"
        '
        'ToolStripMenuItemViewer
        '
        Me.ToolStripMenuItemViewer.Image = CType(resources.GetObject("ToolStripMenuItemViewer.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemViewer.Name = "ToolStripMenuItemViewer"
        Me.ToolStripMenuItemViewer.Size = New System.Drawing.Size(184, 22)
        Me.ToolStripMenuItemViewer.Text = "&SkyEye Viewer/Editor"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.ToolStripSeparator6, Me.ToolStripMenuItemUpdate, Me.ToolStripSeparator12, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Image = CType(resources.GetObject("ContentsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(177, 6)
        '
        'ToolStripMenuItemUpdate
        '
        Me.ToolStripMenuItemUpdate.Image = CType(resources.GetObject("ToolStripMenuItemUpdate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemUpdate.Name = "ToolStripMenuItemUpdate"
        Me.ToolStripMenuItemUpdate.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItemUpdate.Text = "Check for Updates..."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(177, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'BackgroundWorkerImageProcess
        '
        Me.BackgroundWorkerImageProcess.WorkerSupportsCancellation = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(962, 636)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SkyEye 2"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.trackBarGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBarExposure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.IcImagingControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Interval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
