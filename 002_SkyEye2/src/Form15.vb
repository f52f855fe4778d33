''' <summary>
''' Dialog that averages a saved dark frame's bytes into a pedestal value and pushes it into
''' Form13's pedestal control.
''' </summary>
Public Class Form15
    Public PathName As String
    Public DarkBitMap As System.Drawing.Bitmap
    Public ADU_Average As Integer
    Public manualSearch As Boolean ' signals whether needs the user to manually find the Darkframe 

#Region "NewCode"

    Private Sub Form15_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
    End Sub

    Private Sub btnFetch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFetch.Click
        ' Fetch only looks in this fixed Documents subfolder; anywhere else needs the Find button.
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyEye2\DarkFrame.bmp") Then
            PathName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyEye2\DarkFrame.bmp"
        Else
            MessageBox.Show("Cannot locate 'DarkFrame.bmp'. Please manually navigate to the correct file location", "Pedestal Finder", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        GetPedestal()
    End Sub
#End Region

#Region "Original Code"
    Private Sub OpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFile.Click
        OpenFile1()
    End Sub

    Public Sub OpenFile1()
        OpenFileDialog1.FileName = "DarkFrame" ' Default file name
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        PathName = OpenFileDialog1.FileName
        GetPedestal()
    End Sub

    Public Sub GetPedestal()

        Try

            ' Acquire the darkframe to use for Darkframe subtraction by extracting dark frame
            If My.Computer.FileSystem.FileExists(PathName) Then
                DarkBitMap = New System.Drawing.Bitmap(IO.Path.GetFullPath(PathName))
            Else
                ' A missing file returns silently, leaving earlier values unchanged.
                Exit Sub
            End If

            ' Now acquire the individual bytes and take the average

            Dim myBitMap As New Bitmap(DarkBitMap)

            Dim myBitMapData As System.Drawing.Imaging.BitmapData
            Dim Length As Integer
            Dim rect As New Rectangle(0, 0, myBitMap.Width, myBitMap.Height)
            Dim pnt As IntPtr
            ' Locking as 24bpp gives three bytes per pixel whatever the file's own format.
            myBitMapData = myBitMap.LockBits(rect, Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format24bppRgb)
            pnt = myBitMapData.Scan0
            ' Stride rounds each row up to a multiple of four bytes, e.g. width 5 gives 15 bytes
            ' and stride 16; the padding is left out of the sum and the count below.
            Length = Math.Abs(myBitMapData.Stride) * myBitMap.Height
            Dim RGBArray(Length - 1) As Byte
            System.Runtime.InteropServices.Marshal.Copy(pnt, RGBArray, 0, Length)
            Dim k As Integer = 0
            Dim ADU_SUM As Double
            For k = 0 To RGBArray.Length - 1
                If k Mod Math.Abs(myBitMapData.Stride) < myBitMap.Width * 3 Then ADU_SUM = ADU_SUM + RGBArray(k)
            Next
            myBitMap.UnlockBits(myBitMapData)
            ' This reduces to the mean byte value, e.g. one row of 4 pixels with every byte 20:
            ' 240 / 4 / 3 = 20. CInt rounds halves to even.
            ADU_Average = CInt(ADU_SUM / (myBitMap.Width * myBitMap.Height) / 3) 'Theis gives the darkframe pedestal as a sum of all ARGB in the array/(length*3 colors - in 8bit ARGB format)/3 colors
            myBitMap.Dispose()
            DarkBitMap.Dispose() ' releases the dark frame file

            TextBoxPedsetal.Text = ADU_Average.ToString
            ' A value outside the control's range throws and lands in the Catch below.
            Form13.numUpDn_Pedestal.Value = ADU_Average.ToString
            lblValueAcquired.Visible = True ' Notifies the user with a reminder message

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
#End Region

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Hiding instead of closing keeps PathName and ADU_Average for the next showing.
        Me.Visible = False
    End Sub
End Class
