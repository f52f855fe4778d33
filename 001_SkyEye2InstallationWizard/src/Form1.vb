''' <summary>
''' Runs a three-step setup in which each button launches one installer, waits for it to exit, then
''' records the step by setting a flag in user settings and saving it. On load, the saved flags
''' relabel finished steps "Done", so progress survives a restart. Only the third step checks the
''' exit code, and it closes the wizard on success.
''' </summary>
Public Class Form1

    Public btn1Title, btn2Title, btn3Title As Boolean
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

         ' Labels are restored from the saved flags only; nothing is run again.
         If My.Settings._btn1 = True Then
           Button1.Text = "Done"
        End If
        If My.Settings._btn2 = True Then
            Button2.Text = "Done"
        End If
        If My.Settings._btn3 = True Then
            Button3.Text = "Done"
        End If
       
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Install_C()
    End Sub
    Public Sub Install_C()
        ' WaitForExit blocks the UI thread, so the form does not respond until the installer
        ' closes.
        Using installer As Process = Process.Start("VC_redist.x86.exe")
            installer.WaitForExit()
        End Using
        ' This step counts as done whatever exit code the installer returned.
        Button1.Text = "Done"
        My.Settings._btn1 = True
        My.Settings.Save()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Install_Driver()
    End Sub
    Public Sub Install_Driver()
        Using installer As Process = Process.Start("Cam33U_setup_5.0.1.1608.exe")
            installer.WaitForExit()
        End Using
        Button2.Text = "Done"
        My.Settings._btn2 = True
        My.Settings.Save()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        InstallApp()
    End Sub
    Public Sub InstallApp()
        Using installer As Process = Process.Start("SkyEye2 Setup.exe")
            installer.WaitForExit()
            ' A cancelled or failed setup is not saved as done, and the wizard stays open.
            If installer.ExitCode <> 0 Then Exit Sub
        End Using
        My.Settings._btn3 = True
        My.Settings.Save()

        ' Settings are saved before exiting.
        Application.Exit()
    End Sub
End Class
