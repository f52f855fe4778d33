' Stand-in for the DirectShow capture class DSCamCapture and the camera behind it: no camera,
' DirectShow or DirectShowLib exists here. Its frames are the image files of the folder named by
' the environment variable SKYEYE_CAMERA_FRAMES, served in turn (a black frame when there are
' none), each scaled to the chosen frame size. It lists two devices: a DF camera and a plain one.
Imports System.IO
Imports System.Drawing.Imaging

Public Class DSCamCapture
    Implements IDisposable

    Public Enum FrameSizes
        s640x480
        s800x600
        s1024x768
        s1280x960
    End Enum

    Public Event FrameSaved(ByVal capImage As Bitmap, ByVal imgPath As String)

    Private frameSize As Size
    Private frameNumber As Integer
    Private window As Control
    Private viewSize As Size
    Private WithEvents liveTimer As Timer

    Public Function GetCaptureDevices() As Object()
        Return New Object() {"DFK 33UX178 stand-in", "USB 2.0 Camera stand-in"}
    End Function

    Public Function ConnectToDevice(ByVal deviceIndex As Integer, ByVal fps As Integer, ByVal previewSize As Size, ByVal size As FrameSizes, ByVal windowHandle As IntPtr) As Boolean
        Pause()
        If deviceIndex < 0 Or deviceIndex >= GetCaptureDevices().Length Then Return False
        Dim wh() As String = [Enum].GetName(GetType(FrameSizes), size).Substring(1).Split("x"c)
        frameSize = New Size(CInt(wh(0)), CInt(wh(1)))
        window = Control.FromHandle(windowHandle)
        viewSize = previewSize
        liveTimer = New Timer With {.Interval = Math.Max(1000 \ Math.Max(fps, 1), 1)}
        Return True
    End Function

    Public Sub Start()
        If liveTimer IsNot Nothing Then liveTimer.Enabled = True
    End Sub

    Public Sub Pause()
        If liveTimer IsNot Nothing Then liveTimer.Enabled = False
    End Sub

    Public Sub ResizeWindow(ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer)
        viewSize = New Size(width, height)
    End Sub

    ''' <summary>Writes the current frame to path in the asked format, then moves on to the next frame.</summary>
    Public Sub SaveCurrentFrame(ByVal path As String, ByVal format As ImageFormat)
        Dim fullPath As String = IO.Path.GetFullPath(path)
        Using frame As Bitmap = CurrentFrame()
            frame.Save(fullPath, format)
            RaiseEvent FrameSaved(frame, fullPath)
        End Using
        frameNumber += 1
    End Sub

    Private Function CurrentFrame() As Bitmap
        Dim frame As New Bitmap(frameSize.Width, frameSize.Height, PixelFormat.Format24bppRgb)
        Dim folder As String = Environment.GetEnvironmentVariable("SKYEYE_CAMERA_FRAMES")
        Using g As Graphics = Graphics.FromImage(frame)
            g.Clear(Color.Black)
            If folder <> "" AndAlso Directory.Exists(folder) Then
                Dim files As New List(Of String)
                For Each f As String In Directory.GetFiles(folder)
                    If ".bmp.jpg.jpeg.png".Contains(IO.Path.GetExtension(f).ToLowerInvariant()) Then files.Add(f)
                Next
                files.Sort(StringComparer.Ordinal)
                If files.Count > 0 Then
                    Using source As Image = Image.FromFile(files(frameNumber Mod files.Count))
                        ' From the centres of the edge pixels, so no edge is blended with black.
                        g.DrawImage(source, New RectangleF(PointF.Empty, frameSize), New RectangleF(0.5, 0.5, source.Width - 1, source.Height - 1), GraphicsUnit.Pixel)
                    End Using
                End If
            End If
        End Using
        Return frame
    End Function

    Private Sub liveTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles liveTimer.Tick
        If window Is Nothing OrElse window.IsDisposed OrElse viewSize.Width <= 0 OrElse viewSize.Height <= 0 Then Return
        Using frame As Bitmap = CurrentFrame(), g As Graphics = window.CreateGraphics()
            g.DrawImage(frame, 0, 0, viewSize.Width, viewSize.Height)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Pause()
        If liveTimer IsNot Nothing Then liveTimer.Dispose()
    End Sub
End Class
