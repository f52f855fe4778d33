<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UpFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.RefreshMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundWorkerIntervaUpload = New System.ComponentModel.BackgroundWorker()
        Me.TimerUploadAnomalyRetry = New System.Windows.Forms.Timer(Me.components)
        Me.Error_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.UploadFinished = New System.Windows.Forms.Timer(Me.components)
        Me.BackButton = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ServerResponseLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FileType_ComboBox = New System.Windows.Forms.ComboBox()
        Me.SelectButton = New System.Windows.Forms.Button()
        Me.Selected_TextBox = New System.Windows.Forms.TextBox()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TimerProgressBar = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_gif = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorkerAnomalyUpload = New System.ComponentModel.BackgroundWorker()
        Me.TimerUploadIntervalRetry = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Select or enter a new file name:"
        '
        'UpFolderMenuItem
        '
        Me.UpFolderMenuItem.Image = CType(resources.GetObject("UpFolderMenuItem.Image"), System.Drawing.Image)
        Me.UpFolderMenuItem.Name = "UpFolderMenuItem"
        Me.UpFolderMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.UpFolderMenuItem.Text = "Up One Level"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(141, 6)
        '
        'RefreshMenuItem
        '
        Me.RefreshMenuItem.Image = CType(resources.GetObject("RefreshMenuItem.Image"), System.Drawing.Image)
        Me.RefreshMenuItem.Name = "RefreshMenuItem"
        Me.RefreshMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.RefreshMenuItem.Text = "Refresh"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(141, 6)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(141, 6)
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Image = CType(resources.GetObject("DeleteMenuItem.Image"), System.Drawing.Image)
        Me.DeleteMenuItem.Name = "DeleteMenuItem"
        Me.DeleteMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.DeleteMenuItem.Text = "Delete"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.ListView1)
        Me.Panel1.Location = New System.Drawing.Point(5, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(403, 223)
        Me.Panel1.TabIndex = 22
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(157, 78)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(63, 65)
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.WaitOnLoad = True
        '
        'ListView1
        '
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.LabelWrap = False
        Me.ListView1.Location = New System.Drawing.Point(-1, 2)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(401, 218)
        Me.ListView1.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.ListView1, "Right click for navigation options.")
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.SmallIcon
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewFolderMenuItem, Me.ToolStripSeparator1, Me.RefreshMenuItem, Me.ToolStripSeparator2, Me.UpFolderMenuItem, Me.ToolStripSeparator3, Me.DeleteMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(145, 110)
        '
        'NewFolderMenuItem
        '
        Me.NewFolderMenuItem.Image = CType(resources.GetObject("NewFolderMenuItem.Image"), System.Drawing.Image)
        Me.NewFolderMenuItem.Name = "NewFolderMenuItem"
        Me.NewFolderMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.NewFolderMenuItem.Text = "New Folder"
        '
        'BackgroundWorkerIntervaUpload
        '
        Me.BackgroundWorkerIntervaUpload.WorkerSupportsCancellation = True
        '
        'BackButton
        '
        Me.BackButton.Image = CType(resources.GetObject("BackButton.Image"), System.Drawing.Image)
        Me.BackButton.Location = New System.Drawing.Point(363, 9)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(40, 24)
        Me.BackButton.TabIndex = 25
        Me.BackButton.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(28, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Server Response:"
        '
        'ServerResponseLabel
        '
        Me.ServerResponseLabel.AutoSize = True
        Me.ServerResponseLabel.ForeColor = System.Drawing.Color.Blue
        Me.ServerResponseLabel.Location = New System.Drawing.Point(116, 72)
        Me.ServerResponseLabel.Name = "ServerResponseLabel"
        Me.ServerResponseLabel.Size = New System.Drawing.Size(59, 13)
        Me.ServerResponseLabel.TabIndex = 19
        Me.ServerResponseLabel.Text = "Connected"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(28, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Save as type:"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.ServerResponseLabel)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.FileType_ComboBox)
        Me.Panel2.Controls.Add(Me.SelectButton)
        Me.Panel2.Controls.Add(Me.Selected_TextBox)
        Me.Panel2.Controls.Add(Me.Cancel_Button)
        Me.Panel2.Location = New System.Drawing.Point(4, 274)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(404, 136)
        Me.Panel2.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(28, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Filename:"
        '
        'FileType_ComboBox
        '
        Me.FileType_ComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.FileType_ComboBox.DisplayMember = "0"
        Me.FileType_ComboBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FileType_ComboBox.FormattingEnabled = True
        Me.FileType_ComboBox.Items.AddRange(New Object() {".jpg"})
        Me.FileType_ComboBox.Location = New System.Drawing.Point(100, 39)
        Me.FileType_ComboBox.Name = "FileType_ComboBox"
        Me.FileType_ComboBox.Size = New System.Drawing.Size(85, 21)
        Me.FileType_ComboBox.TabIndex = 14
        Me.FileType_ComboBox.Text = ".jpg"
        Me.FileType_ComboBox.ValueMember = "0"
        '
        'SelectButton
        '
        Me.SelectButton.AccessibleRole = System.Windows.Forms.AccessibleRole.OutlineButton
        Me.SelectButton.Location = New System.Drawing.Point(53, 99)
        Me.SelectButton.Name = "SelectButton"
        Me.SelectButton.Size = New System.Drawing.Size(75, 23)
        Me.SelectButton.TabIndex = 13
        Me.SelectButton.Text = "Save"
        Me.SelectButton.UseVisualStyleBackColor = True
        '
        'Selected_TextBox
        '
        Me.Selected_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ul_filename", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Selected_TextBox.Location = New System.Drawing.Point(100, 10)
        Me.Selected_TextBox.Name = "Selected_TextBox"
        Me.Selected_TextBox.Size = New System.Drawing.Size(167, 20)
        Me.Selected_TextBox.TabIndex = 12
        Me.Selected_TextBox.Text = My.MySettings.Default.ul_filename
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(297, 99)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 15
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AcceptButton = Me.SelectButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 418)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BackButton)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ftp"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UpFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BackgroundWorkerIntervaUpload As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerUploadAnomalyRetry As System.Windows.Forms.Timer
    Friend WithEvents Error_Timer As System.Windows.Forms.Timer
    Friend WithEvents UploadFinished As System.Windows.Forms.Timer
    Friend WithEvents NewFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BackButton As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ServerResponseLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FileType_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SelectButton As System.Windows.Forms.Button
    Friend WithEvents Selected_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TimerProgressBar As System.Windows.Forms.Timer
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_gif As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BackgroundWorkerAnomalyUpload As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerUploadIntervalRetry As System.Windows.Forms.Timer
End Class
