<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form13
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form13))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.NumericUpDownFramesPerSecond = New System.Windows.Forms.NumericUpDown
        Me.NmUpDnADU = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.numUpDnGain = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.brnReset = New System.Windows.Forms.Button
        Me.lblSaturation = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TrackBarSaturation = New System.Windows.Forms.TrackBar
        Me.btnCamSettings = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.numUpDn_Pedestal = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.nmUpDnJpeg = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnOk = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnSunset = New System.Windows.Forms.Button
        Me.txtbxSunset = New System.Windows.Forms.TextBox
        Me.ckbxSunSet = New System.Windows.Forms.CheckBox
        Me.btnSunRise = New System.Windows.Forms.Button
        Me.tboxSunRise = New System.Windows.Forms.TextBox
        Me.ckbxSunRise = New System.Windows.Forms.CheckBox
        Me.OpenFileDialogSunSet = New System.Windows.Forms.OpenFileDialog
        Me.OpenFileDialogSunRise = New System.Windows.Forms.OpenFileDialog
        Me.btn_PedestalAcquire = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDownFramesPerSecond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NmUpDnADU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUpDnGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarSaturation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUpDn_Pedestal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmUpDnJpeg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_PedestalAcquire)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownFramesPerSecond)
        Me.GroupBox1.Controls.Add(Me.NmUpDnADU)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.numUpDnGain)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.brnReset)
        Me.GroupBox1.Controls.Add(Me.lblSaturation)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TrackBarSaturation)
        Me.GroupBox1.Controls.Add(Me.btnCamSettings)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.numUpDn_Pedestal)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.nmUpDnJpeg)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(14, 63)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(317, 291)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Image Settings"
        '
        'NumericUpDownFramesPerSecond
        '
        Me.NumericUpDownFramesPerSecond.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "_framesPerSecond", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownFramesPerSecond.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownFramesPerSecond.Location = New System.Drawing.Point(122, 258)
        Me.NumericUpDownFramesPerSecond.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDownFramesPerSecond.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownFramesPerSecond.Name = "NumericUpDownFramesPerSecond"
        Me.NumericUpDownFramesPerSecond.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDownFramesPerSecond.TabIndex = 26
        Me.NumericUpDownFramesPerSecond.Value = My.MySettings.Default._framesPerSecond
        Me.NumericUpDownFramesPerSecond.Visible = False
        '
        'NmUpDnADU
        '
        Me.NmUpDnADU.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "target_ADU", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NmUpDnADU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NmUpDnADU.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NmUpDnADU.Location = New System.Drawing.Point(119, 94)
        Me.NmUpDnADU.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NmUpDnADU.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NmUpDnADU.Name = "NmUpDnADU"
        Me.NmUpDnADU.Size = New System.Drawing.Size(49, 20)
        Me.NmUpDnADU.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.NmUpDnADU, "This value is the relative average brightness the camera will attempt to expose." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A higher value will yield a brigher image.")
        Me.NmUpDnADU.Value = My.MySettings.Default.target_ADU
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "APV Target:"
        Me.ToolTip1.SetToolTip(Me.Label5, "This value is the relative average brightness the camera will attempt to expose." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A higher value will yield a brigher image.")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 260)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Frames/Second:"
        Me.Label8.Visible = False
        '
        'numUpDnGain
        '
        Me.numUpDnGain.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "maxGain", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.numUpDnGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUpDnGain.Location = New System.Drawing.Point(119, 128)
        Me.numUpDnGain.Maximum = New Decimal(New Integer() {48, 0, 0, 0})
        Me.numUpDnGain.Name = "numUpDnGain"
        Me.numUpDnGain.Size = New System.Drawing.Size(55, 20)
        Me.numUpDnGain.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.numUpDnGain, "Gain value will continue to increase until this level is reached.")
        Me.numUpDnGain.Value = My.MySettings.Default.maxGain
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Max. Gain Value:"
        Me.ToolTip1.SetToolTip(Me.Label7, "Gain value will continue to increase until this level is reached.")
        '
        'brnReset
        '
        Me.brnReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brnReset.Location = New System.Drawing.Point(250, 199)
        Me.brnReset.Name = "brnReset"
        Me.brnReset.Size = New System.Drawing.Size(49, 23)
        Me.brnReset.TabIndex = 20
        Me.brnReset.Text = "Reset"
        Me.brnReset.UseVisualStyleBackColor = True
        '
        'lblSaturation
        '
        Me.lblSaturation.AutoSize = True
        Me.lblSaturation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaturation.Location = New System.Drawing.Point(213, 204)
        Me.lblSaturation.Name = "lblSaturation"
        Me.lblSaturation.Size = New System.Drawing.Size(27, 13)
        Me.lblSaturation.TabIndex = 19
        Me.lblSaturation.Text = "N/A"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 204)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Color Saturation:"
        '
        'TrackBarSaturation
        '
        Me.TrackBarSaturation.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "ColorSatur", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TrackBarSaturation.Location = New System.Drawing.Point(97, 201)
        Me.TrackBarSaturation.Maximum = 200
        Me.TrackBarSaturation.Name = "TrackBarSaturation"
        Me.TrackBarSaturation.Size = New System.Drawing.Size(114, 45)
        Me.TrackBarSaturation.TabIndex = 17
        Me.TrackBarSaturation.TickFrequency = 10
        Me.TrackBarSaturation.Value = My.MySettings.Default.ColorSatur
        '
        'btnCamSettings
        '
        Me.btnCamSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCamSettings.Location = New System.Drawing.Point(187, 161)
        Me.btnCamSettings.Name = "btnCamSettings"
        Me.btnCamSettings.Size = New System.Drawing.Size(49, 23)
        Me.btnCamSettings.TabIndex = 3
        Me.btnCamSettings.Text = "Open"
        Me.ToolTip1.SetToolTip(Me.btnCamSettings, "Show SkyEye internal camera settings." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      (Camera must be connected)")
        Me.btnCamSettings.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(147, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "View/Adjust Camera Settings:"
        Me.ToolTip1.SetToolTip(Me.Label4, "Display SkyEye camera internal settings." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      (Camera must be connected)")
        '
        'numUpDn_Pedestal
        '
        Me.numUpDn_Pedestal.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "pedestal_value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.numUpDn_Pedestal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUpDn_Pedestal.Location = New System.Drawing.Point(119, 60)
        Me.numUpDn_Pedestal.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numUpDn_Pedestal.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUpDn_Pedestal.Name = "numUpDn_Pedestal"
        Me.numUpDn_Pedestal.Size = New System.Drawing.Size(55, 20)
        Me.numUpDn_Pedestal.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.numUpDn_Pedestal, "Adjust bias value of camera (SkyEye camera only)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "See manual for details.")
        Me.numUpDn_Pedestal.Value = My.MySettings.Default.pedestal_value
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Dark Frame Pedestal:"
        Me.ToolTip1.SetToolTip(Me.Label3, "Adjust bias value of camera (SkyEye camera only)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "See manual for details.")
        '
        'nmUpDnJpeg
        '
        Me.nmUpDnJpeg.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "jpgQuality", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nmUpDnJpeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmUpDnJpeg.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nmUpDnJpeg.Location = New System.Drawing.Point(119, 26)
        Me.nmUpDnJpeg.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmUpDnJpeg.Name = "nmUpDnJpeg"
        Me.nmUpDnJpeg.Size = New System.Drawing.Size(55, 20)
        Me.nmUpDnJpeg.TabIndex = 1
        Me.nmUpDnJpeg.Value = My.MySettings.Default.jpgQuality
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Jpeg Image Quality:"
        Me.ToolTip1.SetToolTip(Me.Label1, "Higher number = less compression")
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(301, 376)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(612, 32)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = ""
        Me.Label2.Text = "                       Normally, these settings will not need to be changed." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Settin" & _
            "gs adjustments are provided to allow the user to make adjustments only if needed."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnSunset)
        Me.GroupBox2.Controls.Add(Me.txtbxSunset)
        Me.GroupBox2.Controls.Add(Me.ckbxSunSet)
        Me.GroupBox2.Controls.Add(Me.btnSunRise)
        Me.GroupBox2.Controls.Add(Me.tboxSunRise)
        Me.GroupBox2.Controls.Add(Me.ckbxSunRise)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(350, 63)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(316, 147)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Scripting"
        '
        'btnSunset
        '
        Me.btnSunset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSunset.Location = New System.Drawing.Point(140, 93)
        Me.btnSunset.Name = "btnSunset"
        Me.btnSunset.Size = New System.Drawing.Size(32, 23)
        Me.btnSunset.TabIndex = 6
        Me.btnSunset.Text = "..."
        Me.btnSunset.UseVisualStyleBackColor = True
        '
        'txtbxSunset
        '
        Me.txtbxSunset.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "tBoxSunSetScript", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtbxSunset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbxSunset.Location = New System.Drawing.Point(182, 95)
        Me.txtbxSunset.Name = "txtbxSunset"
        Me.txtbxSunset.Size = New System.Drawing.Size(115, 20)
        Me.txtbxSunset.TabIndex = 5
        Me.txtbxSunset.Text = My.MySettings.Default.tBoxSunSetScript
        '
        'ckbxSunSet
        '
        Me.ckbxSunSet.AutoSize = True
        Me.ckbxSunSet.Checked = My.MySettings.Default.ckbxSunSetScript
        Me.ckbxSunSet.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ckbxSunSetScript", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxSunSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbxSunSet.Location = New System.Drawing.Point(14, 96)
        Me.ckbxSunSet.Name = "ckbxSunSet"
        Me.ckbxSunSet.Size = New System.Drawing.Size(125, 17)
        Me.ckbxSunSet.TabIndex = 4
        Me.ckbxSunSet.Text = "Run script at Sunset:"
        Me.ckbxSunSet.UseVisualStyleBackColor = True
        '
        'btnSunRise
        '
        Me.btnSunRise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSunRise.Location = New System.Drawing.Point(140, 45)
        Me.btnSunRise.Name = "btnSunRise"
        Me.btnSunRise.Size = New System.Drawing.Size(32, 23)
        Me.btnSunRise.TabIndex = 3
        Me.btnSunRise.Text = "..."
        Me.btnSunRise.UseVisualStyleBackColor = True
        '
        'tboxSunRise
        '
        Me.tboxSunRise.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "tBoxSunRiseScript", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tboxSunRise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tboxSunRise.Location = New System.Drawing.Point(182, 47)
        Me.tboxSunRise.Name = "tboxSunRise"
        Me.tboxSunRise.Size = New System.Drawing.Size(115, 20)
        Me.tboxSunRise.TabIndex = 2
        Me.tboxSunRise.Text = My.MySettings.Default.tBoxSunRiseScript
        '
        'ckbxSunRise
        '
        Me.ckbxSunRise.AutoSize = True
        Me.ckbxSunRise.Checked = My.MySettings.Default.ckbxSunRiseScript
        Me.ckbxSunRise.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ckbxSunRiseScript", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxSunRise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbxSunRise.Location = New System.Drawing.Point(14, 48)
        Me.ckbxSunRise.Name = "ckbxSunRise"
        Me.ckbxSunRise.Size = New System.Drawing.Size(124, 17)
        Me.ckbxSunRise.TabIndex = 1
        Me.ckbxSunRise.Text = "Run script at Sunrise"
        Me.ckbxSunRise.UseVisualStyleBackColor = True
        '
        'OpenFileDialogSunSet
        '
        '
        'OpenFileDialogSunRise
        '
        '
        'btn_PedestalAcquire
        '
        Me.btn_PedestalAcquire.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_PedestalAcquire.Location = New System.Drawing.Point(200, 59)
        Me.btn_PedestalAcquire.Name = "btn_PedestalAcquire"
        Me.btn_PedestalAcquire.Size = New System.Drawing.Size(75, 23)
        Me.btn_PedestalAcquire.TabIndex = 27
        Me.btn_PedestalAcquire.Text = "Re-Acquire"
        Me.btn_PedestalAcquire.UseVisualStyleBackColor = True
        '
        'Form13
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(676, 414)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form13"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDownFramesPerSecond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NmUpDnADU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUpDnGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarSaturation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUpDn_Pedestal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmUpDnJpeg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents nmUpDnJpeg As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numUpDn_Pedestal As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnCamSettings As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSunset As System.Windows.Forms.Button
    Friend WithEvents txtbxSunset As System.Windows.Forms.TextBox
    Friend WithEvents ckbxSunSet As System.Windows.Forms.CheckBox
    Friend WithEvents btnSunRise As System.Windows.Forms.Button
    Friend WithEvents tboxSunRise As System.Windows.Forms.TextBox
    Friend WithEvents ckbxSunRise As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialogSunSet As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenFileDialogSunRise As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TrackBarSaturation As System.Windows.Forms.TrackBar
    Friend WithEvents lblSaturation As System.Windows.Forms.Label
    Friend WithEvents brnReset As System.Windows.Forms.Button
    Friend WithEvents numUpDnGain As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NmUpDnADU As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownFramesPerSecond As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btn_PedestalAcquire As System.Windows.Forms.Button
End Class
