''' <summary>
''' Camera-dependent controls are enabled or disabled together from Form1.TISCamConnected, and
''' camera changes are pushed through Form1 rather than applied here. Saturation updates the percent
''' label while the slider is dragged, and the value is sent to Form1 and applied by
''' Form1.GetSetCameraSettings when the mouse is released. Several numeric inputs turn bold at one
''' fixed value and regular at any other. Sunrise and sunset paths come from file dialogs that start
''' at the saved settings and fill text boxes on FileOk. Exceptions from camera calls go into
''' Form1's error fields and then Form1.WriteErrorLog.
''' </summary>
Public Class Form13
    Private Sub Form13_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EnableAdjustments()
    End Sub
    ''' <summary>
    ''' All four controls always share one state. Because the form is hidden rather than closed,
    ''' Load normally runs once per instance, so the state reflects the camera connection at first
    ''' display.
    ''' </summary>
    Sub EnableAdjustments()
        If Form1.TISCamConnected Then
            TrackBarSaturation.Enabled = True
            nmUpDnJpeg.Enabled = True
            btnCamSettings.Enabled = True
            numUpDn_Pedestal.Enabled = True
        Else
            TrackBarSaturation.Enabled = False
            nmUpDnJpeg.Enabled = False
            btnCamSettings.Enabled = False
            numUpDn_Pedestal.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The one setting written here is the font from Form8's combo box. Hiding instead of closing
    ''' keeps every control's value for the next showing.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        My.Settings.font_Combo = Form8.comboBxFont.Text
        My.Settings.Save()
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' New Font(font, style) keeps family and size and swaps only the style. For example, 75 shows
    ''' bold and 74 or 76 shows regular.
    ''' </summary>
    Private Sub nmUpDnJpeg_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmUpDnJpeg.ValueChanged
        If nmUpDnJpeg.Value = 75 Then
            nmUpDnJpeg.Font = New System.Drawing.Font(nmUpDnJpeg.Font, FontStyle.Bold)
        Else
            nmUpDnJpeg.Font = New System.Drawing.Font(nmUpDnJpeg.Font, FontStyle.Regular)
        End If
    End Sub
    ''' <summary>
    ''' The form is hidden before the camera dialog opens and is not shown again afterwards.
    ''' </summary>
    Private Sub btnCamSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCamSettings.Click
        Me.Visible = False

        OpenCameraSettings()
    End Sub
    ''' <summary>
    ''' Nothing happens when no camera is connected. Exceptions are logged, not rethrown, under the
    ''' literal sub name on the next lines.
    ''' </summary>
    Sub OpenCameraSettings()
        Try
            If Form1.TISCamConnected Then
                Form1.IcImagingControl1.ShowDeviceSettingsDialog()
            End If
        Catch ex As Exception
            ' WriteErrorLog takes no arguments, so the details travel in these Form1 fields and
            ' must be set before it is called.
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "form18.OpenCameraSettings"
            Form1.WriteErrorLog()
        End Try
    End Sub
    Private Sub btnSunset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSunset.Click
        'FILE EXPLORER DIAGLOG Set NOT only for exe files.--------------------------------
        OpenFileDialogSunSet.FileName = ""
        If My.Settings.tBoxSunSetScript <> "" Then
            OpenFileDialogSunSet.FileName = My.Settings.tBoxSunSetScript
        End If
        OpenFileDialogSunSet.Filter = "all files|*.*|vbs|*.vbs|exe|*.exe|bat|*.bat"
        OpenFileDialogSunSet.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        ' The result is ignored. The path reaches the text box only through FileOk, which does not
        ' fire on cancel.
        OpenFileDialogSunSet.ShowDialog()
    End Sub
    Private Sub OpenFileDialogSunSet_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogSunSet.FileOk
        ' Only the text box changes here; My.Settings.tBoxSunSetScript is not written in this
        ' form.
        txtbxSunset.Text = OpenFileDialogSunSet.FileName
    End Sub
    ''' <summary>
    ''' Same flow as the sunset button, using the sunrise setting and text box.
    ''' </summary>
    Private Sub btnSunRise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSunRise.Click
        OpenFileDialogSunRise.FileName = ""
        If My.Settings.tBoxSunRiseScript <> "" Then
            OpenFileDialogSunRise.FileName = My.Settings.tBoxSunRiseScript
        End If
        OpenFileDialogSunRise.Filter = "all files|*.*|vbs|*.vbs|exe|*.exe|bat|*.bat"
        OpenFileDialogSunRise.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        OpenFileDialogSunRise.ShowDialog()
    End Sub
    Private Sub OpenFileDialogSunRise_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogSunRise.FileOk
        tboxSunRise.Text = OpenFileDialogSunRise.FileName
    End Sub
    ''' <summary>
    ''' One handler serves the button, check box and text box. The tooltip is always attached to the
    ''' text box and shows the full path, or a prompt when it is empty.
    ''' </summary>
    Private Sub btnSunRise_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSunRise.MouseHover, ckbxSunRise.MouseHover, tboxSunRise.MouseHover
        ToolTip1.InitialDelay = 50
        If tboxSunRise.Text <> "" Then
            ToolTip1.SetToolTip(tboxSunRise, tboxSunRise.Text)
        Else
            ToolTip1.SetToolTip(tboxSunRise, "Process to launch at sunrise.")
        End If
    End Sub
    Private Sub btnSunset_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbxSunSet.MouseHover, btnSunset.MouseHover, txtbxSunset.MouseHover
        ToolTip1.InitialDelay = 50
        If txtbxSunset.Text <> "" Then
            ToolTip1.SetToolTip(txtbxSunset, txtbxSunset.Text)
        Else
            ToolTip1.SetToolTip(txtbxSunset, "Process to launch at sunset.")
        End If
    End Sub
    ''' <summary>
    ''' Runs once when a drag ends rather than on every tick.
    ''' </summary>
    Private Sub TrackBarSaturation_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrackBarSaturation.MouseUp
        Try
            Form1._colorSaturation.Value = TrackBarSaturation.Value
            Form1.GetSetCameraSettings()
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "TrackBarSaturation_MouseUp"
            Form1.WriteErrorLog()
        End Try
    End Sub

    Private Sub TrackBarSaturation_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarSaturation.Scroll
        ' For example, a value of 80 shows "80%".
        lblSaturation.Text = TrackBarSaturation.Value.ToString & "%"
    End Sub

    ''' <summary>
    ''' Setting Value in code raises no Scroll event, so the label is refreshed here directly.
    ''' </summary>
    Private Sub brnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles brnReset.Click
        TrackBarSaturation.Value = 100
        lblSaturation.Text = TrackBarSaturation.Value.ToString & "%"
    End Sub

    Private Sub numUpDnGain_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUpDnGain.ValueChanged
        ' Same bold rule as the JPEG input, with 24 as the marked value.
        If numUpDnGain.Value = 24 Then
            numUpDnGain.Font = New System.Drawing.Font(numUpDnGain.Font, FontStyle.Bold)
        Else
            numUpDnGain.Font = New System.Drawing.Font(numUpDnGain.Font, FontStyle.Regular)
        End If
    End Sub

    Private Sub NmUpDnADU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NmUpDnADU.ValueChanged
        ' Bold marks 60.
        If NmUpDnADU.Value = 60 Then
            NmUpDnADU.Font = New System.Drawing.Font(NmUpDnADU.Font, FontStyle.Bold)
        Else
            NmUpDnADU.Font = New System.Drawing.Font(NmUpDnADU.Font, FontStyle.Regular)
        End If
    End Sub

    Private Sub NumericUpDownFramesPerSecond_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownFramesPerSecond.ValueChanged
        ' Bold marks 5.
        If NumericUpDownFramesPerSecond.Value = 5 Then
            NumericUpDownFramesPerSecond.Font = New System.Drawing.Font(NumericUpDownFramesPerSecond.Font, FontStyle.Bold)
        Else
            NumericUpDownFramesPerSecond.Font = New System.Drawing.Font(NumericUpDownFramesPerSecond.Font, FontStyle.Regular)
        End If
    End Sub

    Private Sub btn_PedestalAcquire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PedestalAcquire.Click
        ' The text box is cleared before display so an earlier reading is not shown. Visible =
        ' True opens Form15 modelessly, so this handler returns at once.
        Form15.TextBoxPedsetal.Text = ""
        Form15.Visible = True
    End Sub
End Class
