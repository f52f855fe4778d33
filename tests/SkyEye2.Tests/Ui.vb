Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the programs' forms on one message-pumping thread, as their own start would, and
''' answers the modal dialogs they open.
''' </summary>
Public Module Ui
    Private pumpForm As Form
    Private pumpThread As Thread

    Private Function Pump() As Form
        If pumpThread Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            ' Application.Exit, as the programs call it, ends this thread's loop: it starts another on
            ' the same thread, since Mono's Windows Forms posts every thread's completions (background
            ' workers') to the first thread that made a control.
            pumpThread = New Thread(Sub()
                                        pumpForm = New Form
                                        Dim h = pumpForm.Handle
                                        ready.Set()
                                        Do
                                            Application.Run()
                                        Loop
                                    End Sub)
            pumpThread.IsBackground = True
            pumpThread.SetApartmentState(ApartmentState.STA)
            pumpThread.Start()
            AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf DisposeForms
            ready.WaitOne()
        End If
        Return pumpForm
    End Function

    ''' <summary>
    ''' Disposes the forms left at the end, on their thread: Mono's finalizers fail on them once
    ''' the display is gone.
    ''' </summary>
    Private Sub DisposeForms(ByVal sender As Object, ByVal e As EventArgs)
        If pumpThread.IsAlive Then Run(Sub()
                                           For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                               f.Dispose()
                                           Next
                                       End Sub)
    End Sub

    ''' <summary>Runs action on the forms' thread and waits for it.</summary>
    Public Sub Run(ByVal action As Action)
        If Thread.CurrentThread Is pumpThread Then action() : Return
        Dim failure As Exception = Nothing
        Dim work As New MethodInvoker(Sub()
                                          Try
                                              action()
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                      End Sub)
        Pump().Invoke(work)
        If failure IsNot Nothing Then Throw New Exception("On the forms' thread: " & failure.Message, failure)
    End Sub

    ''' <summary>Clicks the button of that text on form.</summary>
    Public Sub Click(ByVal form As Control, ByVal text As String)
        For Each c As Control In form.Controls
            If TypeOf c Is Button And c.Text = text Then CType(c, Button).PerformClick() : Return
            Click(c, text)
        Next
    End Sub

    ''' <summary>Clicks control as a mouse click would.</summary>
    Public Sub Press(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Lets the mouse button go over control, as at the end of a drag.</summary>
    Public Sub Release(ByVal control As Control)
        GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
    End Sub

    ''' <summary>For Answering: types path into a file dialog's name box and opens it.</summary>
    Public Function ChooseFile(ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim name As ComboBox = Find(Of ComboBox)(dialog).First(Function(c) c.GetType() Is GetType(ComboBox) And c.DropDownStyle = ComboBoxStyle.DropDown)
                   name.Text = path
                   Click(dialog, "Open")
               End Sub
    End Function

    Public Function Find(Of T As Control)(ByVal parent As Control) As IEnumerable(Of T)
        Return parent.Controls.OfType(Of T)().Concat(parent.Controls.Cast(Of Control)().SelectMany(Function(c) Find(Of T)(c)))
    End Function

    ''' <summary>Presses the mouse button over control.</summary>
    Public Sub Hold(ByVal control As Control)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
    End Sub

    Public Function [Get](Of T)(ByVal value As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = value())
        Return result
    End Function

    ''' <summary>Waits, with the forms' thread pumping, until condition holds.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 20) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            If [Get](condition) Then Return True
            Thread.Sleep(50)
        Loop While Now < until
        Return False
    End Function

    ''' <summary>
    ''' Starts action on the forms' thread and answers each modal dialog it opens, in turn, with
    ''' the given results; returns the dialogs' texts (a message box's message).
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal ParamArray answers() As DialogResult) As List(Of String)
        Return Answering(action, Nothing, answers)
    End Function

    ''' <summary>The same, with onDialog run on each dialog before it is answered.</summary>
    Public Function Answering(ByVal action As Action, ByVal onDialog As Action(Of Form), ByVal ParamArray answers() As DialogResult) As List(Of String)
        Dim texts As New List(Of String)
        Dim done As Boolean, failure As Exception = Nothing
        Dim known As New HashSet(Of Form)
        Run(Sub() known.UnionWith(Application.OpenForms.Cast(Of Form)()))
        Pump().BeginInvoke(New MethodInvoker(Sub()
                                                 Try
                                                     action()
                                                 Catch ex As Exception
                                                     failure = ex
                                                 End Try
                                                 done = True
                                             End Sub))
        For Each answer As DialogResult In answers
            Dim dialog As Form = Nothing
            Assert.True(WaitFor(Function()
                                    dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal And f.Visible And Not known.Contains(f))
                                    Return dialog IsNot Nothing Or done
                                End Function), "no dialog opened")
            If dialog Is Nothing Then Exit For
            Run(Sub()
                    Dim field As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    texts.Add(If(field Is Nothing, dialog.Text, CStr(field.GetValue(dialog))))
                    known.Add(dialog)
                    If onDialog IsNot Nothing Then onDialog(dialog)
                    dialog.DialogResult = answer
                End Sub)
        Next
        Assert.True(WaitFor(Function() done), "the action did not end")
        If failure IsNot Nothing Then Throw New Exception("On the forms' thread: " & failure.Message, failure)
        Return texts
    End Function

    ''' <summary>A path in this repository.</summary>
    Public Function RepoPath(ByVal ParamArray parts() As String) As String
        Dim root As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Ui).Assembly.Location), "..", "..", "..", "..", "..")
        Return IO.Path.GetFullPath(IO.Path.Combine({root}.Concat(parts).ToArray()))
    End Function

    ''' <summary>A scratch folder below the test run's HOME.</summary>
    Public Function Scratch(ByVal name As String) As String
        Dim path As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "scratch", name)
        If Directory.Exists(path) Then Directory.Delete(path, True)
        Directory.CreateDirectory(path)
        Return path
    End Function
End Module
