' Lets the user browse an FTP host, choose or create the remote file an upload will write to,
' delete remote files and folders, and run two kinds of background upload. Shared Hostname,
' Username and Password feed every FtpWebRequest. TempHostName holds the URL to list next, and
' GetDirectory copies it into Me.Text, which Back, Up, Delete and Select then build paths from. A
' listing starts in Get_Directory_List, which shows a busy picture and starts Timer_gif, whose
' tick runs GetDirectory. Each upload worker sets an error flag in DoWork and clears it only after
' the write, and RunWorkerCompleted reads that flag to set the status labels on Form1 and Form8.
Imports System.Net
Imports System.IO
Imports System.Net.Mail
Imports System.Security
Imports System.Threading

Public Class Form2

    ''' <summary>
    ''' Shared, so they can be reached as Form2.Hostname without an instance; each FTP request in
    ''' this form builds its NetworkCredential from Username and Password.
    ''' </summary>
    Public Shared Hostname As String
    Public Shared Username As String
    Public Shared Password As String
    ''' <summary>
    ''' URL of the folder to list next; VisibleChanged resets it to the host root, and OpenFolder,
    ''' Drill_Down, Back and Up rewrite it.
    ''' </summary>
    Public TempHostName As String
    Public TempText As String
    ''' <summary>
    ''' Text of the most recently selected list item with its space padding trimmed; OpenFolder,
    ''' Drill_Down, Delete_Files and SelectButton all reuse it.
    ''' </summary>
    Public SelectedString As String
    ''' <summary>
    ''' Cycles 0, 1, 2 and back to 0; OpenFolder and Drill_Down treat 1 as a first-level folder
    ''' opened from the root and 2 as a second-level folder under folder_name.
    ''' </summary>
    Public folder_counter As Integer
    Public HostConnected As Boolean
    Public Selected_Text As String
    Public folder_name As String
    ''' <summary>
    ''' When True, the next Select click creates a folder named by the text box instead of choosing
    ''' a target path.
    ''' </summary>
    Public NewFtpFolder As Boolean
    Public NewFolderName As String
    Public Shared TargetPath As String
    Public ErrorMessage As String
    ''' <summary>
    ''' Set after the missing-path prompt has been shown; in the upload checks only the empty-path
    ''' test reads it.
    ''' </summary>
    Public MessageSwitch As Boolean
    Public Shared TPath As String
    ''' <summary>
    ''' File-name text after the first dot, used only to pick a list icon.
    ''' </summary>
    Public ext As String

    ''' <summary>
    ''' Set the first time GetDirectory drills into the folder of the saved path, so later listings
    ''' do not jump there again.
    ''' </summary>
    Public FolderBoolean As Boolean
    ''' <summary>
    ''' Local file that the interval upload worker reads and sends.
    ''' </summary>
    Public Shared UploadFile As String

    ''' <summary>
    ''' Each is True from the start of its upload worker until the write finishes, so it stays True
    ''' after any failure and the completion handler reports Network Error.
    ''' </summary>
    Public Shared uploadErrorIntervalBoolean As Boolean
    Public Shared uploadErrorAnomalyBoolean As Boolean
    ''' <summary>
    ''' Each counts retry timer ticks and is reset to 0 whenever the matching upload completes.
    ''' </summary>
    Public uploadErrorCount_A As Integer
    Public uploadErrorCount_I As Integer

    'Load ftp settings form
    Public Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.TopMost = True
            ' The host comes from Form8's settings box, and browsing always starts at the host
            ' root.
            Hostname = Form8.HostnameTextBox.Text
            TempHostName = "ftp://" & Hostname

            'If a path is already defined, show its filename without the file type.
            If TargetPath <> "" And TargetPath <> "Choose path to host" Then
                TempText = TargetPath.Substring(TargetPath.LastIndexOf("/") + 1)
                If TempText.Contains(".") Then Selected_TextBox.Text = TempText.Remove(TempText.LastIndexOf(".")) Else Selected_TextBox.Text = TempText
                ' Keeps the existing name instead of replacing it with the default below.
                Exit Sub
            Else
                Selected_TextBox.Text = "skyeye" 'default text
            End If
        Catch ex As Exception
            ' Errors are tagged with the method name and written out through Form1's log.
            Form1.ErrorMessage = ex.ToString & " Form2_Load"
            Form1.WriteErrorLog()
        End Try
    End Sub
    
    'Test the host
    Public Sub Test_WebHost()
        ' Declared outside the Try so the Finally block can close it whatever happens.
        Dim reader As StreamReader = Nothing
        Try
            ' Reads the path from Form8 again, so a later upload uses whatever the user last typed
            ' there.
            TargetPath = Form8.ServerPathTextBox.Text
            ' Lists the host root; a bad host, bad credentials or the 2-second timeout all go to
            ' the Catch, which marks the host as disconnected.
            Dim request As FtpWebRequest = _
                FtpWebRequest.Create("ftp://" & Hostname)
            ' Determine the Credentials
            request.Credentials = New NetworkCredential(Username, Password)
            ' Set the method to NLST 
            request.Method = WebRequestMethods.Ftp.ListDirectory
            ' Set a Timeout of 2 sec
            request.Timeout = 2000

            reader = New StreamReader(request.GetResponse.GetResponseStream)

            Dim name As String = reader.ReadLine
            ' Each name is added and the list is then emptied, so the listing only shows that the
            ' host answers.
            While name IsNot Nothing
                If Not name.Contains(".") Then
                    ListView1.Items.Add("<Folder>" + "   " + name)
                Else
                    ListView1.Items.Add(name)

                End If
                name = reader.ReadLine
            End While
            ListView1.Items.Clear()
            reader.Close()
            reader = Nothing
            request = Nothing

            'set the response label as connected
            Form1.WebserverResponseLabel.Text = "Connected"
            Form8.WebserverResponseLabel.Text = Form1.WebserverResponseLabel.Text

            'host is connected
            HostConnected = True

        Catch ex As Exception 'set the response label as not connected
            ' Marks the host down first, so WebHostError sees the disconnected state.
            HostConnected = False
            WebHostError()
            Form1.WebserverResponseLabel.Text = "Not Connected"
            Form8.WebserverResponseLabel.Text = Form1.WebserverResponseLabel.Text
            Form1.ErrorMessage = ex.Message.ToString
            Form1.ErrorSub = "Test_WebHost"
            Form1.WriteErrorLog()
        Finally
            ' Closes the listing also when the read failed partway.
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub

    'get the files and folders and place in listview
    Public Sub Get_Directory_List()
        ' Clears the list and shows the busy picture, then starts a 600 ms one-shot timer; the
        ' listing itself blocks the UI thread, and this delay lets the picture appear first.
        ListView1.Items.Clear()
        PictureBox1.Visible = True

        Timer_gif.Interval = 600
        Timer_gif.Enabled = True
    End Sub

    Private Sub Timer_gif_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_gif.Tick
        ' Disabled first so each Get_Directory_List call produces exactly one listing.
        Timer_gif.Enabled = False
        GetDirectory()
    End Sub

    Public Sub GetDirectory()

        Try
            'define and add images
            Dim mImageList As New ImageList
            ' Order sets the icon indexes used below: 0 folder, 1 text, 2 picture, 3 generic, 4
            ' video, 5 html, 6 zip, 7 application, 8 pdf.
            mImageList.Images.Add(My.Resources.Folder1)
            mImageList.Images.Add(My.Resources.TextFile)
            mImageList.Images.Add(My.Resources.PictureFile)
            mImageList.Images.Add(My.Resources.GenericFile)
            mImageList.Images.Add(My.Resources.Mp4File)
            mImageList.Images.Add(My.Resources.htmlFile)
            mImageList.Images.Add(My.Resources.ZipFile)
            mImageList.Images.Add(My.Resources.AppFile)
            mImageList.Images.Add(My.Resources.PDFFile)

            'Assign ImageList to ImageList property
            ListView1.SmallImageList = mImageList

            'Folder items and file items, listed separately (folders first)
            Dim FolderItems As New List(Of ListViewItem)
            Dim FileItems As New List(Of ListViewItem)

            ' Lists the current folder (NLST) at TempHostName with the shared credentials.
            Dim fRequest As FtpWebRequest = _
                FtpWebRequest.Create(TempHostName)
            ' Determine the Credentials
            fRequest.Credentials = New NetworkCredential(Username, Password)
            ' Set the method to NLST 
            fRequest.Method = WebRequestMethods.Ftp.ListDirectory
            ' Get the response to the request
            Dim fResponse As FtpWebResponse = fRequest.GetResponse
            ' Me.Text records the URL that was listed; other handlers strip or extend it to move
            ' around and to build delete and target URLs.
            Me.Text = TempHostName
            ' Read the response
            Dim reader As New StreamReader(fRequest.GetResponse.GetResponseStream)
            ' Get the name of the file
            Dim name As String = reader.ReadLine

            While name IsNot Nothing
                ' Every name becomes exactly 90 characters: longer names are cut to 87 and end in
                ' "---", shorter ones are space-padded. This is why every reader of an item's text
                ' calls TrimEnd on spaces.
                If name.Length > 90 Then
                    name = name.Remove(87)
                    name = name + "---"
                Else
                    name = name.PadRight(90)
                End If

                'Add Icons to files/folders
                If Not name.Contains(".") Then
                    ListView1.Items.Add(name, 0)
                End If

                If name.Contains(".") Then
                    ' Contains matches substrings and is case-sensitive, and the first match wins.
                    ' For example, ext "htm.txt" gets the text icon, and "clip.MP4" falls through
                    ' to the generic icon 3, because upper case is only checked for JPG and PNG.
                    ext = name.Substring(name.IndexOf(".") + 1)
                    If ext.Contains("txt") Then
                        ListView1.Items.Add(name, 1)
                    ElseIf ext.Contains("jpg") Or ext.Contains("png") Or ext.Contains("bmp") Or ext.Contains("tif") Or ext.Contains("JPG") Or ext.Contains("PNG") Then
                        ListView1.Items.Add(name, 2)
                    ElseIf ext.Contains("htm") Then
                        ListView1.Items.Add(name, 5)
                    ElseIf ext.Contains("mp4") Or ext.Contains("wmv") Or ext.Contains("avi") Or ext.Contains("swf") Then
                        ListView1.Items.Add(name, 4)
                    ElseIf ext.Contains("zip") Then
                        ListView1.Items.Add(name, 6)
                    ElseIf ext.Contains("exe") Or ext.Contains("bat") Then
                        ListView1.Items.Add(name, 7)
                    ElseIf ext.Contains("pdf") Then
                        ListView1.Items.Add(name, 8)
                    Else
                        ListView1.Items.Add(name, 3)
                    End If
                End If

                name = reader.ReadLine 'read next line
            End While
            reader.Close()

            FolderItems.Sort()

            ' Items with the folder icon go to FolderItems and all others to FileItems, each
            ' keeping the server's order.
            For i As Integer = 0 To ListView1.Items.Count - 1
                'if icon is at index 0 (folder), add to folders list
                'else add to files list
                If ListView1.Items.Item(i).ImageIndex = 0 Then
                    FolderItems.Add(ListView1.Items.Item(i))

                Else
                    FileItems.Add(ListView1.Items.Item(i))

                End If
            Next

            ' Clear removes the items (and any columns) so the two lists can be added back with
            ' folders first.
            ListView1.Clear()

            For datacounter1 As Integer = 0 To FolderItems.Count - 1
                'insert data in sorted order
                ListView1.Items.Add(FolderItems.Item(datacounter1))

            Next

            For datacounter2 As Integer = 0 To FileItems.Count - 1
                'insert data in sorted order
                ListView1.Items.Add(FileItems.Item(datacounter2))

            Next


            reader = Nothing
            fRequest = Nothing

            ' The saved upload path in Form8 is parsed to find which folder it lives in.
            Dim Path As String = Form8.ServerPathTextBox.Text
            Dim index As Integer
            Dim counter As Integer
            Dim LastBS As Integer

            'Get number of "/" and find index of the 3rd
            For counter = 0 To Path.Count - 1
                If Path.Chars(counter) = "/" Then
                    index = index + 1
                    If index = 3 Then
                        LastBS = counter
                    End If
                End If
            Next

            'exclude the first 3 "/"
            If index > 3 Then
                LastBS = LastBS + 1

                SelectedString = Form8.ServerPathTextBox.Text.Substring(LastBS)
                SelectedString = SelectedString.Remove(SelectedString.LastIndexOf("/"))
                ' Runs only once per form instance. The counter is advanced with the same wrap as
                ' OpenFolder, so after a fresh start Drill_Down sees 1 and opens "cam" from the
                ' root.
                If FolderBoolean = False Then
                    FolderBoolean = True
                    folder_counter = folder_counter + 1
                    If folder_counter > 2 Then
                        folder_counter = 0
                    End If
                    Drill_Down()
                    ' Shows the saved file name, "shot.jpg" in the example.
                    Selected_TextBox.Text = Form8.ServerPathTextBox.Text.Substring(Form8.ServerPathTextBox.Text.LastIndexOf("/") + 1)
                    ' Skips hiding the busy picture; the listing that Drill_Down started hides it
                    ' when it finishes.
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString & " Get_Directory_List"
            Form1.WriteErrorLog()
        End Try

        ' Reached after a normal listing or after a logged exception, so the busy picture is
        ' always hidden here.
        ListView1.Update()
        PictureBox1.Visible = False
    End Sub

    Public Sub Drill_Down()

        Try
            'if folder selected
            If Not SelectedString.Contains(".") And folder_counter = 1 Then
                Selected_TextBox.Text = SelectedString
                folder_name = SelectedString.TrimEnd(" "c)

                TempHostName = "ftp://" & Hostname & "/" & folder_name
                Selected_TextBox.Text = ""
            End If

            ' Counter 2 opens a second level under folder_name. A selection that contains "/"
            ' clears folder_name and is taken as relative to the root. The counter then returns to
            ' 0.
            If Not SelectedString.Contains(".") And folder_counter = 2 Then
                Selected_TextBox.Text = SelectedString
                If Selected_TextBox.Text.Contains("/") Then
                    folder_name = ""
                End If

                If folder_name = "" Then
                    TempHostName = "ftp://" & Hostname & "/" & Selected_TextBox.Text
                Else
                    TempHostName = "ftp://" & Hostname & "/" & folder_name & "/" & Selected_TextBox.Text
                End If

                folder_counter = 0
                Selected_TextBox.Text = ""
            End If

        Catch ex As Exception
        End Try

        ' Any exception above is ignored, and the list reloads in every case.
        ListView1.Items.Clear()
        Me.Get_Directory_List()

    End Sub

    Public Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Hides the browser and greys the path box without changing TargetPath.
        Form8.ServerPathTextBox.ForeColor = System.Drawing.Color.Gray
        Me.Visible = False
    End Sub

    Public Sub BackButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackButton.Click
        Try
            ListView1.Items.Clear()
            If Me.Text <> "ftp://" & Hostname Then
                TempHostName = Me.Text.Remove(Me.Text.LastIndexOf("/"))
            Else
                TempHostName = "ftp://" & Hostname
            End If
            SelectedString = ""
            Me.Get_Directory_List()
            Selected_TextBox.Text = ""

            ' Resets the counter so the next double-click counts as a first-level open from the
            ' root.
            folder_counter = 0
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString & " Form2 BackButton_Click"
            Form1.WriteErrorLog()
        End Try
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        OpenFolder()
    End Sub

    Public Sub OpenFolder()

        Try
            'open a folder by replacing the ending of the indexed directory with the new directory

            folder_counter = folder_counter + 1
            If folder_counter > 2 Then
                folder_counter = 0
            End If

            ' Returns with nothing opened when no item has been selected yet; the counter has
            ' still advanced.
            If SelectedString = "" Then
                Exit Sub
            End If

            ' Takes the first selected item, with its padding removed.
            For n As Integer = 0 To ListView1.Items.Count - 1
                If ListView1.Items.Item(n).Selected = True Then
                    SelectedString = ListView1.Items.Item(n).Text.TrimEnd(" "c)
                    Exit For
                End If
            Next

            'if folder selected
            If Not SelectedString.Contains(".") And folder_counter = 1 Then
                Selected_TextBox.Text = SelectedString
                folder_name = Selected_TextBox.Text

                TempHostName = "ftp://" & Hostname & "/" & folder_name
                Selected_TextBox.Text = ""
            End If

            If Not SelectedString.Contains(".") And folder_counter = 2 Then
                Selected_TextBox.Text = SelectedString
                If Selected_TextBox.Text.Contains("/") Then
                    folder_name = ""
                End If

                If folder_name = "" Then
                    TempHostName = "ftp://" & Hostname & "/" & Selected_TextBox.Text
                Else
                    TempHostName = "ftp://" & Hostname & "/" & folder_name & "/" & Selected_TextBox.Text
                End If

                Selected_TextBox.Text = ""
                folder_counter = 0
                Selected_TextBox.Text = ""
            End If
            ListView1.Items.Clear()

        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString & " Form2 OpenFolder"
            Form1.WriteErrorLog()
        End Try

        ' Outside the Try, so the list reloads even after a logged error.
        Me.Get_Directory_List()
    End Sub

    'Select the displayed path as the save and upload location.
    Public Sub SelectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectButton.Click
        Try

            ' Folder-creation mode, switched on by NewFolderLabel_Click. The flag is cleared
            ' first, so it lasts for one click even if creation fails.
            If NewFtpFolder Then
                NewFtpFolder = False

                'create a new directory on the ftp host
                Try
                    NewFolderName = Selected_TextBox.Text
                    If Not Selected_TextBox.Text = "" Then
                        ' MakeDirectory under the folder at TempHostName; on success browsing
                        ' moves into the new folder.
                        Dim request As FtpWebRequest = _
                            FtpWebRequest.Create(TempHostName + "/" + NewFolderName)

                        'Determine the Credentials
                        request.Credentials = New NetworkCredential(Username, Password)

                        'Set a Flag For the Method to Be Used 
                        request.Method = WebRequestMethods.Ftp.MakeDirectory

                        'Receive the Response of the Server 
                        Dim response As FtpWebResponse = request.GetResponse

                        TempHostName = TempHostName + "/" + NewFolderName
                        Me.Get_Directory_List()
                        Me.Text = TempHostName
                        ' Puts the default extension back after folder mode showed "<Folder>" in
                        ' the combo.
                        FileType_ComboBox.Text = ".jpg"
                        Selected_TextBox.Text = ""
                        ' FTP status text starts with a three-digit reply code, and Remove(0, 3)
                        ' drops it, so "257 created" shows " created".
                        ServerResponseLabel.Text = response.StatusDescription.Remove(0, 3)
                        response.Close()
                        request = Nothing
                    End If

                Catch FtpEx As WebException

                    ServerResponseLabel.Text = "Network error"

                    ' The server's reply text is taken from the WebException's response for the
                    ' log.
                    Form1.ErrorMessage = CType(FtpEx.Response, FtpWebResponse).StatusDescription
                    Form1.WriteErrorLog()
                End Try
                ' In folder mode a Select click never sets the target path.
                Exit Sub
            End If

            SelectedString = Selected_TextBox.Text
            'Show message if nothing is selected 
            If Selected_TextBox.Text = "" Then
                MessageBox.Show("  Please select a filename or enter a new filename.")
                Exit Sub
            End If

            ' Removes 11 characters from the first "<", the length of "<Folder>" plus three
            ' spaces, so "<Folder>   cam" becomes "cam".
            If (SelectedString.Contains("<")) Then
                Selected_TextBox.Text = SelectedString.Remove(SelectedString.IndexOfAny("<"), 11)
            Else
                Selected_TextBox.Text = SelectedString
            End If

            TargetPath = Me.Text & "/" & Selected_TextBox.Text
            If Selected_TextBox.Text.Contains(".") = False Then
                TargetPath = TargetPath + FileType_ComboBox.Text

            End If

            ' The chosen path goes back to Form8's box, which the upload workers read through
            ' Test_WebHost.
            Form8.ServerPathTextBox.ForeColor = System.Drawing.Color.Gray
            Form8.ServerPathTextBox.Text = TargetPath
            Form8.ServerPathTextBox.Enabled = True
            Me.Visible = False

        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString & " Form2 SelectButton_Click"
            Form1.WriteErrorLog()
        End Try

    End Sub

    Private Sub FileType_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileType_ComboBox.SelectedIndexChanged
        Try
            ' Only index 0 is accepted. Picking 1 or 2 shows a notice and sets index 0, which
            ' raises this event again and does nothing on the second pass.
            Select Case FileType_ComboBox.SelectedIndex
                Case 0

                Case 1
                    MessageBox.Show("Only .jpg format is currently supported.", "SkyEye Capture")
                    FileType_ComboBox.SelectedIndex = 0

                Case 2
                    MessageBox.Show("Only .jpg format is currently supported.", "SkyEye Capture")
                    FileType_ComboBox.SelectedIndex = 0
            End Select
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString & " Form2 FileType_ComboBox_SelectedIndexChanged"
            Form1.WriteErrorLog()
        End Try

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

        Try

            ' Takes the first selected item. If none is selected, SelectedString keeps its earlier
            ' value.
            For j As Integer = 0 To ListView1.Items.Count - 1

                If ListView1.Items.Item(j).Selected = True Then
                    SelectedString = ListView1.Items.Item(j).Text.TrimEnd(" "c)

                    Exit For
                End If
            Next

            If SelectedString = "" Then
                Exit Sub
            End If

            Me.Selected_TextBox.Text = SelectedString

            ' Keeps only the part after the last "/".
            If Selected_TextBox.Text.Contains("/") Then
                Selected_TextBox.Text = Selected_TextBox.Text.Substring(Selected_TextBox.Text.LastIndexOf("/") + 1)
            End If

            ' Entries marked with "<" fill no name into the box.
            If Selected_TextBox.Text.Contains("<") Then
                Selected_TextBox.Text = ""
            End If

            ' Reads the selection again, then removes any path and the extension after the last
            ' dot. "skyeye.jpg" shows "skyeye", so SelectButton adds the combo's extension back.
            ' "a.b.jpg" shows "a.b", which still has a dot, so no extension is added.
            For i As Integer = 0 To ListView1.Items.Count - 1
                If ListView1.Items.Item(i).Selected = True Then
                    SelectedString = ListView1.Items.Item(i).Text.TrimEnd(" "c)
                    Exit For
                End If
            Next

            If SelectedString.Contains("/") Then
                SelectedString = SelectedString.Substring(SelectedString.LastIndexOf("/") + 1)
            End If

            If SelectedString.Contains(".") Then
                SelectedString = SelectedString.Remove(SelectedString.LastIndexOf("."))
            End If

            Me.Selected_TextBox.Text = SelectedString

        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString & " Form2 ListBox1_SelectedIndexChanged"
            Form1.WriteErrorLog()
        End Try

    End Sub

    Private Sub NewFolderLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ' Turns on folder-creation mode for the next Select click and relists the current
            ' folder; any exception is ignored.
            NewFtpFolder = True
            ListView1.Items.Clear()
            Me.Get_Directory_List()
            Selected_TextBox.Text = ""
            FileType_ComboBox.Text = "<Folder>"

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Delete_Files()

    End Sub

    Public Sub Delete_Files()
        Try
            If HostConnected = False Then
                MessageBox.Show("Not conected to host.", "SkyEye Capture")
                Exit Sub
            End If

            ' In Visual Basic an empty string compares equal to Nothing, so an empty selection
            ' also ends here.
            If SelectedString = Nothing Then
                Exit Sub
            End If

            ' Deletes act on the current folder, so Me.Text is reset to the URL that was last
            ' listed.
            Me.Text = TempHostName
            For n As Integer = 0 To ListView1.Items.Count - 1
                If ListView1.Items.Item(n).Selected = True Then
                    SelectedString = ListView1.Items.Item(n).Text.TrimEnd(" "c)
                    Exit For
                End If
            Next

            'Delete a folder from the hosting server
            If Not SelectedString.Contains(".") Then
                Selected_Text = SelectedString

                If Selected_Text.Contains("/") Then
                    SelectedString = SelectedString.Remove(0, (SelectedString.IndexOf("/") + 1))

                    Selected_Text = SelectedString
                End If

                Dim question As String = "Are you sure you want to delete the folder '" & Selected_Text & "' ?"
                Dim title As String = "SkyEye Capture"
                ' Nothing is removed unless the user answers OK.
                Dim response As DialogResult = MessageBox.Show(question, title, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If response = DialogResult.OK Then
                    Try
                        Dim request As FtpWebRequest = _
                            FtpWebRequest.Create(Text & "/" & Selected_Text)
                        ' Determine the Credentials
                        request.Credentials = New NetworkCredential(Username, Password)
                        ' Set a Flag For the Method to Be Used 
                        request.Method = WebRequestMethods.Ftp.RemoveDirectory
                        ' Receive the Response of the Server 
                        Dim response1 As FtpWebResponse = request.GetResponse
                        ServerResponseLabel.Text = response1.StatusDescription.Remove(0, 3)
                        response1.Close()
                        request = Nothing

                    Catch FTPEx As WebException

                        ' Shows the server's refusal text without its reply code.
                        ServerResponseLabel.Text = CType(FTPEx.Response, FtpWebResponse).StatusDescription.Remove(0, 3)


                    End Try
                    Me.Get_Directory_List()
                End If
                ' Ends here so the file branch below does not run for a folder.
                Exit Sub
            End If


            'Delete files from host
            If SelectedString.Contains(".") Then

                ' Same prefix stripping as for folders; IndexOfAny with a one-character string
                ' behaves like IndexOf "/".
                If SelectedString.Contains("/") Then
                    SelectedString = SelectedString.Remove(0, (SelectedString.IndexOfAny("/") + 1))
                    Selected_Text = SelectedString
                End If

                Dim question As String = "Are you sure you want to delete '" & SelectedString & "' ?"
                Dim title As String = "SkyEye Capture"
                Dim response As DialogResult = MessageBox.Show(question, title, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If response = DialogResult.OK Then
                    Try
                        Dim request As FtpWebRequest = _
                            FtpWebRequest.Create(Text & "/" & SelectedString)
                        ' Determine the Credentials
                        request.Credentials = New NetworkCredential(Username, Password)
                        ' Set a Flag For the Method to Be Used 
                        request.Method = WebRequestMethods.Ftp.DeleteFile
                        ' Receive the Response of the Server 
                        Dim response1 As FtpWebResponse = request.GetResponse
                        ServerResponseLabel.Text = response1.StatusDescription.Remove(0, 3)
                        response1.Close()
                        request = Nothing

                    Catch FTPEx As WebException

                        ServerResponseLabel.Text = CType(FTPEx.Response, FtpWebResponse).StatusDescription.Remove(0, 3)
                    End Try

                    ' Relists after an attempt, whether it succeeded or was refused.
                    Me.Get_Directory_List()
                End If


            End If
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString & " Form2 DeleteFiles"
            Form1.WriteErrorLog()
        End Try

    End Sub

    Private Sub Form2_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Every show or hide sends the next listing back to the host root.
        TempHostName = "ftp://" & Hostname
    End Sub

    Private Sub NewFolderLabel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub NewFolderLabel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub CreateNewFolder()
        Try
            If HostConnected = False Then
                MessageBox.Show("Not connected to host.", "SkyEye Capture")
                Exit Sub
            End If

            ' The folder name comes from Form3's text box; an empty box does nothing.
            NewFolderName = Form3.Newfoldernametextbox.Text
            If Not Form3.Newfoldernametextbox.Text = "" Then

                'create a new directory on the ftp host
                Try

                    Dim request As FtpWebRequest = _
                        FtpWebRequest.Create(TempHostName + "/" + NewFolderName)

                    'Determine the Credentials
                    request.Credentials = New NetworkCredential(Username, Password)

                    'Set a Flag For the Method to Be Used 
                    request.Method = WebRequestMethods.Ftp.MakeDirectory

                    'Receive the Response of the Server 
                    Dim response As FtpWebResponse = request.GetResponse

                    TempHostName = TempHostName + "/" + NewFolderName
                    Me.Get_Directory_List()
                    Me.Text = TempHostName

                    ServerResponseLabel.Text = response.StatusDescription.Remove(0, 3)
                    response.Close()
                    request = Nothing
                    'move up a level, from the new folder to where the user was
                    UpOneLevel()
                Catch FTPEx As WebException
                    ServerResponseLabel.Text = CType(FTPEx.Response, FtpWebResponse).StatusDescription.Remove(0, 3)
                End Try
            End If

        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString & " Form2 CreateNewFolder"
            Form1.WriteErrorLog()
        End Try
    End Sub

    Public Sub UpOneLevel()

        Try
            If HostConnected = False Then
                MessageBox.Show("Not connected to host.", "SkyEye Capture")
                Exit Sub
            End If

            ListView1.Items.Clear()
            ' Same stripping as BackButton_Click, but refused when the host is marked
            ' disconnected.
            If Me.Text <> "ftp://" & Hostname Then
                TempHostName = Me.Text.Remove(Me.Text.LastIndexOf("/"))
            Else
                TempHostName = "ftp://" & Hostname
            End If

            SelectedString = ""

            Me.Get_Directory_List()
            folder_counter = 0
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString & " Form2 UpOneLevel"
            Form1.WriteErrorLog()
        End Try
    End Sub

    Public Sub UploadInterval()

        ' And binds tighter than Or, so "Path to host" always prompts, while an empty path prompts
        ' only while MessageSwitch is still False.
        If Form8.ServerPathTextBox.Text = "Path to host" Or Form8.ServerPathTextBox.Text = "" And MessageSwitch = False Then
            MessageBox.Show("Select or create a filename in the 'Path to Host' field.", "SkyEye 2", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageSwitch = True
            Exit Sub
        End If

        Try
            HostConnected = True

            ' RunWorkerAsync throws if the worker is still busy; that exception is caught and
            ' logged here.
            BackgroundWorkerIntervaUpload.RunWorkerAsync()
        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString & " Form2 UploadInterval"
            Form1.WriteErrorLog()
        End Try

    End Sub

    Private Sub BackgroundWorkerUpload_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerIntervaUpload.ProgressChanged
        'set progress bars to current percentage
        Form1.MovieProgressBar.Value = e.ProgressPercentage
        Form8.MovieProgressBar.Value = Form1.MovieProgressBar.Value

    End Sub

    Private Sub BackgroundWorkerIntervalUpload_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerIntervaUpload.DoWork
        Try
            ' Set before any work; only a finished write clears it, at the end of the Try.
            uploadErrorIntervalBoolean = True
            ' Must be set before ReportProgress, which throws unless the worker reports progress.
            BackgroundWorkerIntervaUpload.WorkerReportsProgress = True

            ' report 0 percent see progress end 100 percent (see below)
            BackgroundWorkerIntervaUpload.ReportProgress(0)

            TPath = TargetPath

            ' Set the URI
            Dim request As FtpWebRequest = _
                FtpWebRequest.Create(TargetPath)

            ' Determine the Credentials
            request.Credentials = New NetworkCredential(Username, Password)
            ' Set a Flag For the Method to Be Used 
            request.Method = WebRequestMethods.Ftp.UploadFile
            ' Close the connection after the upload
            request.KeepAlive = False

            Dim ftpStream As IO.Stream

            ' The whole file is read into memory and sent in one Write, so progress jumps from 0
            ' straight to 100.
            Dim buffer As Byte() = System.IO.File.ReadAllBytes(UploadFile)

            ftpStream = request.GetRequestStream

            ' Write the Contents of the File to the Request Stream; the stream is closed also
            ' when the write fails.
            Try
                ftpStream.Write(buffer, 0, buffer.Length)
            Finally
                ftpStream.Close()
            End Try
            ftpStream.Dispose()

            ' Get 100% complete notification
            BackgroundWorkerIntervaUpload.ReportProgress(100)

            uploadErrorIntervalBoolean = False

        Catch ex As Exception
            ' Logged by RunWorkerCompleted, on the forms' thread.
            e.Result = ex.ToString
        End Try

    End Sub

    Private Sub BackgroundWorkerIntervalUpload_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerIntervaUpload.RunWorkerCompleted

        ' Runs on the UI thread after DoWork. It resets the retry count and starts the 800 ms
        ' timer that clears the progress bars.
        uploadErrorCount_I = 0
        Form8.intervalVideoBoolean = False

        TimerProgressBar.Interval = 800
        TimerProgressBar.Enabled = True

        ' The flag left by DoWork picks the outcome; on failure e.Result holds the exception text
        ' to log.
        If uploadErrorIntervalBoolean Then
            Form1.WebserverResponseLabel.Text = "Network Error"
            ServerResponseLabel.Text = "Network Error"
            Form1.ErrorMessage = e.Result
            Form1.ErrorSub = "BackgroundWorkerIntervalUpload_DoWork"
            Form1.WriteErrorLog()
        Else
            ServerResponseLabel.Text = "Connected"
            Form1.WebserverResponseLabel.Text = "Connected"
        End If

        Form8.WebserverResponseLabel.Text = Form1.WebserverResponseLabel.Text

    End Sub

    Private Sub TimerUploadIntervalRetry_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerUploadIntervalRetry.Tick
        ' One-shot retry: counts the attempt, stops the timer and starts the interval upload
        ' again.
        uploadErrorCount_I = uploadErrorCount_I + 1
        TimerUploadIntervalRetry.Enabled = False
        UploadInterval()
    End Sub

    Public Sub UploadAnomaly()

        ' Same path check, and the same operator order, as UploadInterval.
        If Form8.ServerPathTextBox.Text = "Path to host" Or Form8.ServerPathTextBox.Text = "" And MessageSwitch = False Then
            MessageBox.Show("Select or create a filename in the 'Path to Host' field.", "SkyEye 2", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageSwitch = True
            Exit Sub
        End If

        Try
            HostConnected = True
            ' run the Upload process in the background (see doWork below)
            BackgroundWorkerAnomalyUpload.RunWorkerAsync()

        Catch ex As Exception
            Form1.ErrorMessage = ex.ToString & " Form2 Upload"
            Form1.WriteErrorLog()
        End Try

    End Sub

    Private Sub BackgroundWorkerAnomalyUpload_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerAnomalyUpload.DoWork

        Try
            ' Set before any work and cleared only after the last write, as for the interval upload.
            uploadErrorAnomalyBoolean = True

            'report progress 0 percent on start of upload
            BackgroundWorkerAnomalyUpload.WorkerReportsProgress = True
            BackgroundWorkerAnomalyUpload.ReportProgress(0)
            TPath = TargetPath
            ' Plain concatenation, so movieDirectory must end in a separator. For example, "C:\m\"
            ' with type "mp4" gives "C:\m\anomalyVideo.mp4".
            Dim file As String = Form8.movieDirectory & "anomalyVideo." & Form8.VideoFormatType

            ' Set the URI
            Dim request As FtpWebRequest = _
            FtpWebRequest.Create(TargetPath)

            ' Determine the Credentials
            request.Credentials = New NetworkCredential(Username, Password)
            ' Set a Flag For the Method to Be Used 
            request.Method = WebRequestMethods.Ftp.UploadFile
            ' Close the connection after the upload
            request.KeepAlive = False

            Dim ftpStream As IO.Stream

            'Get the Bytes for the File Being Uploaded 
            Dim buffer As Byte() = System.IO.File.ReadAllBytes(file)

            ftpStream = request.GetRequestStream

            'Write the Contents of the File to the Request Stream, closed also when the write fails
            Try
                ftpStream.Write(buffer, 0, buffer.Length)
            Finally
                ftpStream.Close()
            End Try
            ftpStream.Dispose()

            'report progress 100 percent when successful upload completed (see below)
            BackgroundWorkerAnomalyUpload.ReportProgress(100)
            'set networkstate to true (connected)
            uploadErrorAnomalyBoolean = False

        Catch ex As Exception

            ' Logged here, and the flag stays True, so RunWorkerCompleted also reports Network
            ' Error.
            Form1.ErrorMessage = ex.Message.ToString
            Form1.ErrorSub = "BackgroundworkerUpload_DoWork"
            Form1.WriteErrorLog()

        End Try

    End Sub

    Private Sub BackgroundWorkerAnomalyUpload_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerAnomalyUpload.ProgressChanged

        'set progress bars to current percentage
        Form1.MovieProgressBar.Value = e.ProgressPercentage
        ' Same mirroring of the anomaly upload's progress into both forms.
        Form8.MovieProgressBar.Value = Form1.MovieProgressBar.Value

    End Sub
    Private Sub BackgroundWorkerAnomalyUpload_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerAnomalyUpload.RunWorkerCompleted

        Try

            ' Resets the anomaly retry count and starts the bar-clearing timer, as the interval
            ' completion does.
            uploadErrorCount_A = 0
            Form8.intervalVideoBoolean = False

            Me.TimerProgressBar.Interval = 800
            Me.TimerProgressBar.Enabled = True

            ' The failure log here records only the fixed text, because the detail was logged in
            ' DoWork.
            If uploadErrorAnomalyBoolean = True Then

                'Webserverresponselabel
                Form1.WebserverResponseLabel.Text = "Network Error"
                Me.ServerResponseLabel.Text = "Network Error"

                Form1.ErrorMessage = "Network Error"
                Form1.ErrorSub = "BackgroundWorkerAnomalyUpload"
                Form1.WriteErrorLog()
            Else
                Me.ServerResponseLabel.Text = "Connected"
                Form1.WebserverResponseLabel.Text = "Connected"
            End If

            Form8.WebserverResponseLabel.Text = Form1.WebserverResponseLabel.Text

        Catch ex As Exception

            Form1.ErrorMessage = ex.Message.ToString
            Form1.ErrorSub = "BackgroundWorkerAnomalyUpload"
            Form1.WriteErrorLog()

        End Try

    End Sub

    Private Sub TimerUploadAnomalyRetry_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerUploadAnomalyRetry.Tick

        ' One-shot retry of the anomaly upload, counting each attempt.
        uploadErrorCount_A = uploadErrorCount_A + 1
        TimerUploadAnomalyRetry.Enabled = False
        UploadAnomaly()

    End Sub

    Public Sub WebHostError()

        ' Does anything only while the host is marked disconnected; Form8's label ends up with
        ' Form1's text.
        If HostConnected = False Then
            'webserver error message here
            Form8.WebserverResponseLabel.Text = "Check settings"
            Form8.WebserverResponseLabel.Text = Form1.WebserverResponseLabel.Text

        End If

    End Sub

    Private Sub TimerProgressBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBar.Tick
        ' One-shot: clears both progress bars 800 ms after an upload completes.
        TimerProgressBar.Enabled = False
        Form1.MovieProgressBar.Value = 0
        Form8.MovieProgressBar.Value = Form1.MovieProgressBar.Value

    End Sub

    Private Sub UpFolderMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpFolderMenuItem.Click
        UpOneLevel()
    End Sub

    Private Sub RefreshMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshMenuItem.Click
        ' Refresh and delete are refused until a connection test has marked the host connected.
        If HostConnected = False Then
            MessageBox.Show("Not connected to host.", "SkyEye 2", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Get_Directory_List()
    End Sub

    Private Sub DeleteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteMenuItem.Click
        If HostConnected = False Then
            MessageBox.Show("Not connected to host.", "SkyEye 2", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Delete_Files()
    End Sub

    Private Sub NewFolderMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewFolderMenuItem.Click
        ' Shows Form3, whose name box supplies the folder name that CreateNewFolder reads.
        Form3.Visible = True
        Form3.TopMost = True
    End Sub
End Class
