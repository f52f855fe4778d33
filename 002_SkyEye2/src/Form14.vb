Public Class Form14

    Private Sub Form14_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub PictureBox1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.SizeChanged
        Form1.cam.ResizeWindow(0, 0, PictureBox1.ClientSize.Width, PictureBox1.ClientSize.Height) ' This line redraws the image to fit window size
    End Sub

    ''' <summary>
    ''' Closing the preview hands the video back to the main window: the camera is stopped, released
    ''' and reconnected to the main picture box's handle and size. When the program exits, the main
    ''' window is already closed and nothing is handed back.
    ''' </summary>
    Private Sub Form14_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub
        ' The frame-size list order must match the FrameSizes enum, because its index is cast
        ' straight to it.
        Dim myFrameSize As DSCamCapture.FrameSizes = Form1.ComboBox_FrameSize.SelectedIndex
        Form1.cam.Pause()
        Form1.cam.Dispose()
        Form1.cam.ConnectToDevice(Form1.ComboBox_Devices.SelectedIndex, 5, Form1.PictureBox1.ClientSize, myFrameSize, Form1.PictureBox1.Handle)
        Form1.cam.Start()
    End Sub

End Class
