<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form7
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form7))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnReset = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Play = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.FrameNumber = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ADUValueLabel = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.Anomaly_Location_Label = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Mouse_Location_Label = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Detection_Button = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CreateMovie = New System.Windows.Forms.Button()
        Me.Forward = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.EndFrame = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StartFrame = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Backward = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Go_To = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.FIlePath = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.tBoxZoom = New System.Windows.Forms.TextBox()
        Me.btnZoomIn = New System.Windows.Forms.Button()
        Me.btnZoomOut = New System.Windows.Forms.Button()
        Me.lblProcessing = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TimerZoomIn = New System.Windows.Forms.Timer(Me.components)
        Me.TimerZoomOut = New System.Windows.Forms.Timer(Me.components)
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Create_FPS_Up_Dn = New System.Windows.Forms.NumericUpDown()
        Me.MovieFormatComboBox = New System.Windows.Forms.ComboBox()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Create_FPS_Up_Dn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(763, 5)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(45, 22)
        Me.btnReset.TabIndex = 14
        Me.btnReset.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.btnReset, "Reset zoom to zero")
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(441, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Framerate:"
        '
        'Play
        '
        Me.Play.Location = New System.Drawing.Point(566, 2)
        Me.Play.Name = "Play"
        Me.Play.Size = New System.Drawing.Size(70, 23)
        Me.Play.TabIndex = 9
        Me.Play.Text = "Play"
        Me.Play.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(536, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "fps"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(94, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Create Video:"
        '
        'FrameNumber
        '
        Me.FrameNumber.AutoSize = True
        Me.FrameNumber.ForeColor = System.Drawing.Color.Blue
        Me.FrameNumber.Location = New System.Drawing.Point(3, 1)
        Me.FrameNumber.Name = "FrameNumber"
        Me.FrameNumber.Size = New System.Drawing.Size(0, 13)
        Me.FrameNumber.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(820, 2)
        Me.Panel1.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(318, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Format:"
        '
        'ADUValueLabel
        '
        Me.ADUValueLabel.AutoSize = True
        Me.ADUValueLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADUValueLabel.Location = New System.Drawing.Point(168, 8)
        Me.ADUValueLabel.Name = "ADUValueLabel"
        Me.ADUValueLabel.Size = New System.Drawing.Size(0, 12)
        Me.ADUValueLabel.TabIndex = 21
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(273, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 13)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "-"
        Me.Label13.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(355, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "+"
        Me.Label12.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(536, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "fps"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(214, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Sensitivity:"
        Me.Label11.Visible = False
        '
        'TrackBar2
        '
        Me.TrackBar2.Location = New System.Drawing.Point(276, 1)
        Me.TrackBar2.Maximum = 300
        Me.TrackBar2.Minimum = 60
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TrackBar2.Size = New System.Drawing.Size(85, 45)
        Me.TrackBar2.TabIndex = 17
        Me.TrackBar2.TickFrequency = 20
        Me.TrackBar2.Value = 60
        Me.TrackBar2.Visible = False
        '
        'Anomaly_Location_Label
        '
        Me.Anomaly_Location_Label.AutoSize = True
        Me.Anomaly_Location_Label.Location = New System.Drawing.Point(440, 8)
        Me.Anomaly_Location_Label.Name = "Anomaly_Location_Label"
        Me.Anomaly_Location_Label.Size = New System.Drawing.Size(0, 13)
        Me.Anomaly_Location_Label.TabIndex = 16
        '
        'TrackBar1
        '
        Me.TrackBar1.BackColor = System.Drawing.SystemColors.Control
        Me.TrackBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TrackBar1.Location = New System.Drawing.Point(13, 661)
        Me.TrackBar1.Minimum = 1
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(820, 27)
        Me.TrackBar1.TabIndex = 2
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar1.Value = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(390, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Location: "
        Me.Label10.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.ADUValueLabel)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.TrackBar2)
        Me.Panel3.Controls.Add(Me.Anomaly_Location_Label)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Mouse_Location_Label)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Detection_Button)
        Me.Panel3.Location = New System.Drawing.Point(13, 694)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(820, 31)
        Me.Panel3.TabIndex = 14
        '
        'Mouse_Location_Label
        '
        Me.Mouse_Location_Label.AutoSize = True
        Me.Mouse_Location_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Mouse_Location_Label.Location = New System.Drawing.Point(663, 8)
        Me.Mouse_Location_Label.Name = "Mouse_Location_Label"
        Me.Mouse_Location_Label.Size = New System.Drawing.Size(27, 13)
        Me.Mouse_Location_Label.TabIndex = 14
        Me.Mouse_Location_Label.Text = "N/A"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(0, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Detect Anomalies:"
        Me.Label9.Visible = False
        '
        'Detection_Button
        '
        Me.Detection_Button.Location = New System.Drawing.Point(96, 3)
        Me.Detection_Button.Name = "Detection_Button"
        Me.Detection_Button.Size = New System.Drawing.Size(70, 23)
        Me.Detection_Button.TabIndex = 12
        Me.Detection_Button.Text = "Start"
        Me.Detection_Button.UseVisualStyleBackColor = True
        Me.Detection_Button.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(441, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Framerate:"
        '
        'CreateMovie
        '
        Me.CreateMovie.Location = New System.Drawing.Point(566, 8)
        Me.CreateMovie.Name = "CreateMovie"
        Me.CreateMovie.Size = New System.Drawing.Size(70, 23)
        Me.CreateMovie.TabIndex = 5
        Me.CreateMovie.Text = "Create"
        Me.ToolTip2.SetToolTip(Me.CreateMovie, "Click to create movie")
        Me.CreateMovie.UseVisualStyleBackColor = True
        '
        'Forward
        '
        Me.Forward.Location = New System.Drawing.Point(399, 2)
        Me.Forward.Name = "Forward"
        Me.Forward.Size = New System.Drawing.Size(32, 23)
        Me.Forward.TabIndex = 5
        Me.Forward.Text = ">"
        Me.Forward.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(265, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(47, 20)
        Me.TextBox1.TabIndex = 2
        Me.ToolTip2.SetToolTip(Me.TextBox1, "Enter frame number and click Go to button")
        '
        'EndFrame
        '
        Me.EndFrame.Location = New System.Drawing.Point(253, 8)
        Me.EndFrame.Name = "EndFrame"
        Me.EndFrame.Size = New System.Drawing.Size(53, 23)
        Me.EndFrame.TabIndex = 2
        Me.EndFrame.Text = "End"
        Me.ToolTip2.SetToolTip(Me.EndFrame, "Click to select ending frame of movie")
        Me.EndFrame.UseVisualStyleBackColor = True
        '
        'StartFrame
        '
        Me.StartFrame.Location = New System.Drawing.Point(183, 8)
        Me.StartFrame.Name = "StartFrame"
        Me.StartFrame.Size = New System.Drawing.Size(53, 23)
        Me.StartFrame.TabIndex = 1
        Me.StartFrame.Text = "Start"
        Me.ToolTip2.SetToolTip(Me.StartFrame, "Click to select beginning frame of movie")
        Me.StartFrame.UseVisualStyleBackColor = True
        '
        'Backward
        '
        Me.Backward.Location = New System.Drawing.Point(361, 2)
        Me.Backward.Name = "Backward"
        Me.Backward.Size = New System.Drawing.Size(32, 23)
        Me.Backward.TabIndex = 4
        Me.Backward.Text = "<"
        Me.Backward.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(325, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Seek:"
        '
        'Go_To
        '
        Me.Go_To.Location = New System.Drawing.Point(210, 2)
        Me.Go_To.Name = "Go_To"
        Me.Go_To.Size = New System.Drawing.Size(53, 23)
        Me.Go_To.TabIndex = 1
        Me.Go_To.Text = "Go to:"
        Me.Go_To.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(13, 661)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 2)
        Me.Panel2.TabIndex = 1
        '
        'FIlePath
        '
        Me.FIlePath.Location = New System.Drawing.Point(132, 2)
        Me.FIlePath.Name = "FIlePath"
        Me.FIlePath.Size = New System.Drawing.Size(60, 23)
        Me.FIlePath.TabIndex = 0
        Me.FIlePath.Text = "File Path"
        Me.FIlePath.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitContainer1.Location = New System.Drawing.Point(13, 591)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnReset)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tBoxZoom)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnZoomIn)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnZoomOut)
        Me.SplitContainer1.Panel1.Controls.Add(Me.FrameNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Play)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.NumericUpDown1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Forward)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Backward)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Go_To)
        Me.SplitContainer1.Panel1.Controls.Add(Me.FIlePath)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblProcessing)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Create_FPS_Up_Dn)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CreateMovie)
        Me.SplitContainer1.Panel2.Controls.Add(Me.MovieFormatComboBox)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.EndFrame)
        Me.SplitContainer1.Panel2.Controls.Add(Me.StartFrame)
        Me.SplitContainer1.Size = New System.Drawing.Size(820, 64)
        Me.SplitContainer1.SplitterDistance = 29
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 1
        '
        'tBoxZoom
        '
        Me.tBoxZoom.BackColor = System.Drawing.SystemColors.Control
        Me.tBoxZoom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tBoxZoom.Location = New System.Drawing.Point(719, 6)
        Me.tBoxZoom.Name = "tBoxZoom"
        Me.tBoxZoom.ReadOnly = True
        Me.tBoxZoom.Size = New System.Drawing.Size(41, 20)
        Me.tBoxZoom.TabIndex = 13
        Me.tBoxZoom.Text = "0%"
        '
        'btnZoomIn
        '
        Me.btnZoomIn.BackColor = System.Drawing.SystemColors.Control
        Me.btnZoomIn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZoomIn.Image = CType(resources.GetObject("btnZoomIn.Image"), System.Drawing.Image)
        Me.btnZoomIn.Location = New System.Drawing.Point(684, 4)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(30, 23)
        Me.btnZoomIn.TabIndex = 12
        Me.btnZoomIn.UseVisualStyleBackColor = False
        '
        'btnZoomOut
        '
        Me.btnZoomOut.BackColor = System.Drawing.SystemColors.Control
        Me.btnZoomOut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZoomOut.Image = CType(resources.GetObject("btnZoomOut.Image"), System.Drawing.Image)
        Me.btnZoomOut.Location = New System.Drawing.Point(652, 4)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(30, 23)
        Me.btnZoomOut.TabIndex = 11
        Me.btnZoomOut.UseVisualStyleBackColor = False
        '
        'lblProcessing
        '
        Me.lblProcessing.AutoSize = True
        Me.lblProcessing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessing.ForeColor = System.Drawing.Color.Green
        Me.lblProcessing.Location = New System.Drawing.Point(656, 14)
        Me.lblProcessing.Name = "lblProcessing"
        Me.lblProcessing.Size = New System.Drawing.Size(0, 13)
        Me.lblProcessing.TabIndex = 12
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.219512!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 98.78049!))
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TrackBar1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.52197!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.47803!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(836, 728)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(13, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(820, 570)
        Me.Panel4.TabIndex = 15
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(820, 570)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "fps_value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDown1.Location = New System.Drawing.Point(499, 5)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(36, 20)
        Me.NumericUpDown1.TabIndex = 7
        Me.ToolTip2.SetToolTip(Me.NumericUpDown1, "Set framerate")
        Me.NumericUpDown1.Value = My.MySettings.Default.fps_value
        '
        'Create_FPS_Up_Dn
        '
        Me.Create_FPS_Up_Dn.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "frameRate_", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Create_FPS_Up_Dn.Location = New System.Drawing.Point(499, 10)
        Me.Create_FPS_Up_Dn.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.Create_FPS_Up_Dn.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Create_FPS_Up_Dn.Name = "Create_FPS_Up_Dn"
        Me.Create_FPS_Up_Dn.Size = New System.Drawing.Size(36, 20)
        Me.Create_FPS_Up_Dn.TabIndex = 9
        Me.Create_FPS_Up_Dn.Value = My.MySettings.Default.frameRate_
        '
        'MovieFormatComboBox
        '
        Me.MovieFormatComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "vidFormat_", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.MovieFormatComboBox.FormattingEnabled = True
        Me.MovieFormatComboBox.Items.AddRange(New Object() {"Quicktime", "WMV", "Flash", "AVI"})
        Me.MovieFormatComboBox.Location = New System.Drawing.Point(361, 10)
        Me.MovieFormatComboBox.Name = "MovieFormatComboBox"
        Me.MovieFormatComboBox.Size = New System.Drawing.Size(74, 21)
        Me.MovieFormatComboBox.TabIndex = 4
        Me.MovieFormatComboBox.Text = My.MySettings.Default.vidFormat_
        Me.ToolTip2.SetToolTip(Me.MovieFormatComboBox, "Select movie video format")
        '
        'Form7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(836, 728)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form7"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SkyEye Viewer"
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Create_FPS_Up_Dn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Play As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Create_FPS_Up_Dn As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FrameNumber As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Forward As System.Windows.Forms.Button
    Friend WithEvents Backward As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Go_To As System.Windows.Forms.Button
    Friend WithEvents FIlePath As System.Windows.Forms.Button
    Friend WithEvents CreateMovie As System.Windows.Forms.Button
    Friend WithEvents MovieFormatComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents EndFrame As System.Windows.Forms.Button
    Friend WithEvents StartFrame As System.Windows.Forms.Button
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ADUValueLabel As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents Anomaly_Location_Label As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Mouse_Location_Label As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Detection_Button As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tBoxZoom As System.Windows.Forms.TextBox
    Friend WithEvents btnZoomIn As System.Windows.Forms.Button
    Friend WithEvents btnZoomOut As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblProcessing As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents TimerZoomIn As System.Windows.Forms.Timer
    Friend WithEvents TimerZoomOut As System.Windows.Forms.Timer
End Class
