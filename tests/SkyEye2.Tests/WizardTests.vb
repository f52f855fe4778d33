Imports SkyEye2_Installation_Wizard

Public Class WizardTests
    ''' <summary>
    ''' Folder of stub installers; the wizard runs with it as its current directory.
    ''' </summary>
    Private ReadOnly installers As String = Ui.RepoPath("stubs", "installers")
    Private ReadOnly log As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "installers.log")

    ''' <summary>
    ''' Clearing the default Form1 instance makes My.Forms build a new one, and Reload rereads the
    ''' saved settings, so calling this twice acts like a restart.
    ''' </summary>
    Private Function StartWizard() As Form1
        Return Ui.Get(Function()
                          Environment.CurrentDirectory = installers
                          SkyEye2_Installation_Wizard.My.MyProject.Forms.Form1 = Nothing
                          SkyEye2_Installation_Wizard.My.Settings.Reload()
                          Dim wizard As Form1 = SkyEye2_Installation_Wizard.My.MyProject.Forms.Form1
                          wizard.Show()
                          Return wizard
                      End Function)
    End Function

    <Fact>
    Public Sub Steps1And2RunTheirInstallersAndStayDoneAfterARestart()
        ' Resetting settings and deleting the log means the test sees only the installers this
        ' test runs.
        Ui.Run(Sub() SkyEye2_Installation_Wizard.My.Settings.Reset())
        File.Delete(log)
        Dim wizard As Form1 = StartWizard()
        Assert.Equal("Start", Ui.Get(Function() wizard.Button1.Text))
        Ui.Run(Sub() wizard.Button1.PerformClick())
        Ui.Run(Sub() wizard.Button2.PerformClick())
        ' Each entry ends with a space, and the order shows Button1's installer ran before
        ' Button2's.
        Assert.Equal({"VC_redist.x86.exe ", "Cam33U_setup_5.0.1.1608.exe "}, File.ReadAllLines(log))
        Assert.Equal("Done", Ui.Get(Function() wizard.Button1.Text))

        wizard = StartWizard()
        ' The new form reads saved settings, so steps 1 and 2 stay Done while step 3 is still
        ' Start.
        Assert.Equal({"Done", "Done", "Start"}, Ui.Get(Function() {wizard.Button1.Text, wizard.Button2.Text, wizard.Button3.Text}))
    End Sub

    <Fact>
    Public Sub Step3RunsTheApplicationInstallerSavesItAndClosesTheWizard()
        Ui.Run(Sub() SkyEye2_Installation_Wizard.My.Settings.Reset())
        File.Delete(log)
        Dim wizard As Form1 = StartWizard()
        Ui.Run(Sub() wizard.Button3.PerformClick())
        Assert.Equal({"SkyEye2 Setup.exe "}, File.ReadAllLines(log))
        ' Either a disposed or a hidden form counts as closed.
        Assert.True(Ui.WaitFor(Function() wizard.IsDisposed Or Not wizard.Visible))
        Assert.True(Ui.Get(Function()
                               ' Reload makes _btn3 come from the saved settings rather than from
                               ' memory.
                               SkyEye2_Installation_Wizard.My.Settings.Reload()
                               Return SkyEye2_Installation_Wizard.My.Settings._btn3
                           End Function))
    End Sub
End Class
