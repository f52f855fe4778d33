<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnCreateMovie = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.TimerIntervalMovie = New System.Windows.Forms.Timer(Me.components)
        Me.TimerProgress = New System.Windows.Forms.Timer(Me.components)
        Me.ComboBoxFormat = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ckbxNightMovie = New System.Windows.Forms.CheckBox()
        Me.ckbxintervalMovie = New System.Windows.Forms.CheckBox()
        Me.TimerVideoCreationDelay = New System.Windows.Forms.Timer(Me.components)
        Me.NumUpDn_FrameCount = New System.Windows.Forms.NumericUpDown()
        Me.MovieUpDnInterval = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownFramerate = New System.Windows.Forms.NumericUpDown()
        CType(Me.NumUpDn_FrameCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MovieUpDnInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownFramerate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 206)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Progress:"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(90, 207)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 12)
        Me.ProgressBar1.TabIndex = 30
        '
        'btnCreateMovie
        '
        Me.btnCreateMovie.Location = New System.Drawing.Point(264, 31)
        Me.btnCreateMovie.Name = "btnCreateMovie"
        Me.btnCreateMovie.Size = New System.Drawing.Size(75, 23)
        Me.btnCreateMovie.TabIndex = 29
        Me.btnCreateMovie.Text = "Create Now"
        Me.ToolTip1.SetToolTip(Me.btnCreateMovie, "Click to create movie. now." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Note: Only one movie " & _
                "type can be created at a time on-the-fly." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnCreateMovie.UseVisualStyleBackColor = True
        Me.btnCreateMovie.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Frame Count:"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(264, 196)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 25
        Me.btnSave.Text = "Save/Exit"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(147, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "frames/second"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(147, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "minutes"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Interval:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Frame Rate:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 177)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Format:"
        '
        'ComboBoxFormat
        '
        Me.ComboBoxFormat.FormattingEnabled = True
        Me.ComboBoxFormat.Items.AddRange(New Object() {"Mp4", "WMV", "Flash", "AVI"})
        Me.ComboBoxFormat.Location = New System.Drawing.Point(89, 174)
        Me.ComboBoxFormat.Name = "ComboBoxFormat"
        Me.ComboBoxFormat.Size = New System.Drawing.Size(112, 21)
        Me.ComboBoxFormat.TabIndex = 17
        Me.ComboBoxFormat.Text = "Mp4"
        '
        'ckbxNightMovie
        '
        Me.ckbxNightMovie.AutoSize = True
        Me.ckbxNightMovie.Checked = My.MySettings.Default.ntMovie
        Me.ckbxNightMovie.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ntMovie", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxNightMovie.Location = New System.Drawing.Point(18, 47)
        Me.ckbxNightMovie.Name = "ckbxNightMovie"
        Me.ckbxNightMovie.Size = New System.Drawing.Size(153, 17)
        Me.ckbxNightMovie.TabIndex = 34
        Me.ckbxNightMovie.Text = "Create ""Night Time"" Movie"
        Me.ToolTip1.SetToolTip(Me.ckbxNightMovie, "Create a movie containing images from sunset of yesterday" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "until sunrise of today." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Movie will be automatically created at Sunrise when program is in ""Sentinal"" mode.")
        Me.ckbxNightMovie.UseVisualStyleBackColor = True
        '
        'ckbxintervalMovie
        '
        Me.ckbxintervalMovie.AutoSize = True
        Me.ckbxintervalMovie.Checked = My.MySettings.Default.intervalMovie
        Me.ckbxintervalMovie.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "intervalMovie", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxintervalMovie.Location = New System.Drawing.Point(18, 24)
        Me.ckbxintervalMovie.Name = "ckbxintervalMovie"
        Me.ckbxintervalMovie.Size = New System.Drawing.Size(127, 17)
        Me.ckbxintervalMovie.TabIndex = 26
        Me.ckbxintervalMovie.Text = "Create Interval Movie"
        Me.ToolTip1.SetToolTip(Me.ckbxintervalMovie, "Create a new movie at the specified interval," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " containing the specified number of frames.")
        Me.ckbxintervalMovie.UseVisualStyleBackColor = True
        '
        'NumUpDn_FrameCount
        '
        Me.NumUpDn_FrameCount.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "fcValue", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumUpDn_FrameCount.Location = New System.Drawing.Point(89, 91)
        Me.NumUpDn_FrameCount.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumUpDn_FrameCount.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumUpDn_FrameCount.Name = "NumUpDn_FrameCount"
        Me.NumUpDn_FrameCount.Size = New System.Drawing.Size(52, 20)
        Me.NumUpDn_FrameCount.TabIndex = 28
        Me.NumUpDn_FrameCount.Value = My.MySettings.Default.fcValue
        '
        'MovieUpDnInterval
        '
        Me.MovieUpDnInterval.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "intValue", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.MovieUpDnInterval.Location = New System.Drawing.Point(89, 119)
        Me.MovieUpDnInterval.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.MovieUpDnInterval.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.MovieUpDnInterval.Name = "MovieUpDnInterval"
        Me.MovieUpDnInterval.Size = New System.Drawing.Size(52, 20)
        Me.MovieUpDnInterval.TabIndex = 22
        Me.MovieUpDnInterval.Value = My.MySettings.Default.intValue
        '
        'NumericUpDownFramerate
        '
        Me.NumericUpDownFramerate.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "frameRate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownFramerate.Location = New System.Drawing.Point(89, 147)
        Me.NumericUpDownFramerate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownFramerate.Name = "NumericUpDownFramerate"
        Me.NumericUpDownFramerate.Size = New System.Drawing.Size(52, 20)
        Me.NumericUpDownFramerate.TabIndex = 19
        Me.NumericUpDownFramerate.Value = My.MySettings.Default.frameRate
        '
        'Form4
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 234)
        Me.ControlBox = False
        Me.Controls.Add(Me.ckbxNightMovie)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnCreateMovie)
        Me.Controls.Add(Me.NumUpDn_FrameCount)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ckbxintervalMovie)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MovieUpDnInterval)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumericUpDownFramerate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxFormat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movie Settings"
        Me.TopMost = True
        CType(Me.NumUpDn_FrameCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MovieUpDnInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownFramerate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnCreateMovie As System.Windows.Forms.Button
    Friend WithEvents NumUpDn_FrameCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ckbxintervalMovie As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MovieUpDnInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownFramerate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerIntervalMovie As System.Windows.Forms.Timer
    Friend WithEvents TimerProgress As System.Windows.Forms.Timer
    Friend WithEvents ComboBoxFormat As System.Windows.Forms.ComboBox
    Friend WithEvents ckbxNightMovie As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TimerVideoCreationDelay As System.Windows.Forms.Timer
End Class
