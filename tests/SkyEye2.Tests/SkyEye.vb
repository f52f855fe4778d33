Imports SkyEye_2
Imports System.Drawing.Imaging

''' <summary>
''' Starts the capture program as its own start does (its main form, Form1, shown), with its
''' forms anew, and makes the camera stand-in's frames.
''' </summary>
Friend Module SkyEye
    Friend ReadOnly Documents As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Gallavex", "SkyEye2")

    Friend Function Forms() As SkyEye_2.My.MyProject.MyForms
        Return SkyEye_2.My.MyProject.Forms
    End Function

    ''' <summary>
    ''' Disposes the running forms and starts anew, with the saved settings (keepSettings) or with
    ''' the defaults and a scratch image folder; configure runs before the main form loads.
    ''' </summary>
    Friend Function Start(Optional ByVal keepSettings As Boolean = False, Optional ByVal configure As Action = Nothing) As Form1
        Return Ui.Get(Function()
                          ' Started from a folder that exists, as from its own start: the movies leave the
                          ' current folder where they worked, and remove that.
                          Environment.CurrentDirectory = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
                          Dim all As Object = Forms()
                          For Each p In all.GetType().GetProperties()
                              If p.CanWrite Then p.SetValue(all, Nothing)
                          Next
                          If keepSettings Then
                              SkyEye_2.My.Settings.Reload()
                          Else
                              SkyEye_2.My.Settings.Reset()
                              SkyEye_2.My.Settings.imageFileFolder = Ui.Scratch("images")
                          End If
                          If configure IsNot Nothing Then configure()
                          Dim main As Form1 = Forms().Form1
                          main.Show()
                          Return main
                      End Function)
    End Function

    ''' <summary>The day folder of today under the image folder.</summary>
    Friend Function DayFolder() As String
        Return IO.Path.Combine(SkyEye_2.My.Settings.imageFileFolder, Format(Now, "MM-dd-yyyy"))
    End Function

    ''' <summary>Gives the camera stand-in frames of these gray levels, in turn.</summary>
    Friend Sub Frames(ByVal ParamArray grays() As Integer)
        Dim folder As String = Ui.Scratch("frames")
        For i As Integer = 0 To grays.Length - 1
            Using frame As New Bitmap(64, 48, PixelFormat.Format24bppRgb), g As Graphics = Graphics.FromImage(frame)
                g.Clear(Color.FromArgb(grays(i), grays(i), grays(i)))
                frame.Save(IO.Path.Combine(folder, "frame" & i.ToString("000") & ".png"), ImageFormat.Png)
            End Using
        Next
        Environment.SetEnvironmentVariable("SKYEYE_CAMERA_FRAMES", folder)
    End Sub

    ''' <summary>Connects to the stand-in's DF camera (device 0) or plain camera (device 1).</summary>
    Friend Sub Connect(ByVal main As Form1, ByVal device As Integer)
        Ui.Run(Sub()
                   main.ComboBox_Devices.SelectedIndex = device
                   main.Button_Connect.PerformClick()
               End Sub)
    End Sub
End Module
