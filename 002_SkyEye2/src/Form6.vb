''' <summary>
''' Shows a read-only summary of capture, video and camera settings held by other forms.
''' RefreshValues copies values from Form1, Form8 and Form13 into labels and must be called again
''' for the panel to update; any exception is written to Form1's error log. Clicking either camera
''' label opens the camera settings when a TIS camera is connected.
''' </summary>
Public Class Form6

    '----------------------------------------------------------------------------
    'Form load
    '----------------------------------------------------------------------------
    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles MyBase.Load

    End Sub
    '************************************************************************
    Sub RefreshValues()

        Try

            'Video information
            Dim frSizeString As String = Form1.ComboBox_FrameSize.Text
            ' For a frame size of "640x480", rows is "640" and columns is "480", giving 307200
            ' pixels. If the text has no "x", Substring(0, -1) throws and the catch block logs the
            ' error.
            Dim rows As String = frSizeString.Substring(0, frSizeString.LastIndexOf("x"))
            Dim columns As String = frSizeString.Substring(frSizeString.LastIndexOf("x") + 1)
            lblPixCount.Text = CInt(rows * CInt(columns)).ToString & " pixels"
            lblFrame.Text = rows & " x " & columns

            'Information set when capturing
            lblFrameNumber.Text = Form1.PicNumber.ToString
            lblExpTime.Text = Math.Round(Form1.myExposureValue, 3) & " seconds"

            'Texts updated in the Video record form
            lblFrameRate.Text = Form8.NumericUpDownFramerate.Value.ToString
            lblVideoFormat.Text = Form8.ComboBoxFormat.Text
            lblFrameCount.Text = (Form8.tdayFrameCount + Form8.ydayFrameCount).ToString
            ' Divides by 1,000,000, so 2,500,000 bytes shows as 2.5 MB.
            lblVidSize.Text = Math.Round(Form8.videoSize / 1000000, 1).ToString & " MB"

            'Camera info
            lblMake.Text = Form1.ComboBox_Devices.Text

            lblPedestal.Text = Form13.numUpDn_Pedestal.Value.ToString


        Catch ex As Exception
            ' The message and the method name are stored on Form1 before WriteErrorLog runs.
            Form1.ErrorMessage = ex.ToString
            Form1.ErrorSub = "RefreshValues"
            Form1.WriteErrorLog()
        End Try

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Hides the form instead of closing it, so the same instance can be shown again.
        Me.Visible = False

    End Sub

    Private Sub lblMake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMake.Click
        'Call to camera controls
        If Form1.TISCamConnected = True Then
            Form1.TIScameraSettings()
        End If

        If Form1.otherCamConnected = True Then
        End If
    End Sub

    Private Sub lblPedestal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPedestal.Click
        ' Clicking the pedestal label shows the hidden up-down control and the set button.
        numUpDnPedestal.Visible = True
        btnSetPedestal.Visible = True
    End Sub

    Private Sub btnSetPedestal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPedestal.Click

    End Sub

    Private Sub lblMak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMak.Click
        'Call to camera controls
        If Form1.TISCamConnected = True Then
            ' Same action as clicking lblMake.
            Form1.TIScameraSettings()
        End If

        If Form1.otherCamConnected = True Then
        End If
    End Sub
End Class
