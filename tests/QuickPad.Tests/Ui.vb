''' <summary>
''' Runs the program's forms on one thread with a message loop, as the program itself does, and
''' answers the windows they open the way a user would: each answer waits for a visible window
''' with the given title and then acts on it.
''' </summary>
Public Module Ui
    Private _invoker As Control
    Private ReadOnly _answers As New List(Of KeyValuePair(Of String, Action(Of Form)))
    Private _form1 As QuickPad.Form1
    Private ReadOnly _failures As New List(Of String)

    ''' <summary>The program's main window, shown once for the whole run.</summary>
    Public ReadOnly Property Main As QuickPad.Form1
        Get
            If _form1 Is Nothing Then
                ' The runner's own arguments reach Form1_Load through Command() as a file name.
                Expect("Error!", Sub(f) f.Close())
                Run(Sub()
                        ' Form1_Load would apply what an earlier run left in the saved settings.
                        QuickPad.My.MySettings.Default.Reset()
                        _form1 = QuickPad.My.MyProject.Forms.Form1
                        _form1.Show()
                    End Sub)
                Settle()
            End If
            Return _form1
        End Get
    End Property

    Private Sub Start()
        If _invoker IsNot Nothing Then Return
        Dim ready As New Threading.ManualResetEvent(False)
        Dim thread As New Threading.Thread(
            Sub()
                Dim invoker As New Control()
                invoker.CreateControl()
                Dim timer As New Timer With {.Interval = 50}
                AddHandler timer.Tick, AddressOf AnswerWindows
                timer.Start()
                _invoker = invoker
                ' The windows are disposed here at the end of the run; left to their finalizers,
                ' Mono's forms would talk to an X connection that is already closed.
                AddHandler AppDomain.CurrentDomain.DomainUnload,
                    Sub() invoker.Invoke(Sub()
                                             For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                 window.Dispose()
                                             Next
                                         End Sub)
                ready.Set()
                Application.Run()
            End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>
    ''' Runs the action on the UI thread and rethrows what it throws. A window that nobody answers
    ''' within 30 seconds is closed and reported as the failure.
    ''' </summary>
    Public Sub Run(ByVal action As Action)
        Start()
        Dim failure As Exception = Nothing
        Dim done As IAsyncResult = _invoker.BeginInvoke(
            Sub()
                Try
                    action()
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        Dim stray As String = Nothing
        Do Until done.AsyncWaitHandle.WaitOne(30000)
            If stray IsNot Nothing AndAlso stray.Split("|"c).Length > 5 Then Throw New Exception("The program hangs: " & stray)
            stray &= " | " & CStr(_invoker.Invoke(New Func(Of String)(AddressOf CloseStrays)))
        Loop
        _invoker.EndInvoke(done)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        If stray IsNot Nothing Then
            Dim failures As String = String.Join(vbLf, _failures)
            _failures.Clear()
            SyncLock _answers
                _answers.Clear()
            End SyncLock
            Throw New Exception("Unanswered window: " & stray & vbLf & failures)
        End If
    End Sub

    Private Function CloseStrays() As String
        Dim titles As New List(Of String)
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            If window.Visible AndAlso window IsNot _form1 Then
                titles.Add(window.Text & If(window.GetType().Name = "MessageBoxForm", ": " & MessageText(window), ""))
                window.Close()
            End If
        Next
        Return String.Join(" | ", titles)
    End Function

    Public Function Run(Of T)(ByVal func As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = func())
        Return result
    End Function

    ''' <summary>Queues an answer to the next window titled title.</summary>
    Public Sub Expect(ByVal title As String, ByVal act As Action(Of Form))
        SyncLock _answers
            _answers.Add(New KeyValuePair(Of String, Action(Of Form))(title, act))
        End SyncLock
    End Sub

    ''' <summary>Lets queued answers and posted messages run, then checks all were used.</summary>
    Public Sub Settle(Optional ByVal timeoutSeconds As Integer = 20)
        Dim deadline As Date = Now.AddSeconds(timeoutSeconds)
        Do
            Run(Sub() Application.DoEvents())
            Threading.Thread.Sleep(100)
            SyncLock _answers
                If _answers.Count = 0 Then Exit Do
                If Now > deadline Then
                    Dim missing As String = String.Join(", ", _answers.Select(Function(a) a.Key))
                    _answers.Clear()
                    Throw New Exception("No window appeared for: " & missing & "; open: " & OpenTitles())
                End If
            End SyncLock
        Loop
        Run(Sub() Application.DoEvents())
        Dim failures As String = String.Join(vbLf, _failures)
        _failures.Clear()
        If failures <> "" Then Throw New Exception(failures)
    End Sub

    Public Function OpenTitles() As String
        Return Run(Function() String.Join(" | ", Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(Function(f) f.Text)))
    End Function

    Private Sub AnswerWindows(ByVal sender As Object, ByVal e As EventArgs)
        For Each window As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            If Not window.Visible Then Continue For
            Dim act As Action(Of Form) = Nothing
            SyncLock _answers
                If _answers.Count > 0 AndAlso window.Text = _answers(0).Key Then
                    act = _answers(0).Value
                    _answers.RemoveAt(0)
                End If
            End SyncLock
            If act IsNot Nothing Then
                Dim target As Form = window
                _invoker.BeginInvoke(Sub()
                                         Try
                                             act(target)
                                         Catch ex As Exception
                                             _failures.Add(target.Text & ": " & ex.ToString())
                                         End Try
                                     End Sub)
                Return
            End If
        Next
    End Sub

    ''' <summary>Clicks the button of the window whose text is text.</summary>
    Public Sub Click(ByVal window As Control, ByVal text As String)
        Dim button As Button = Find(Of Button)(window, Function(b) b.Text = text)
        If button Is Nothing Then Throw New Exception("No button " & text & " in " & window.Text)
        button.PerformClick()
    End Sub

    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal match As Func(Of T, Boolean)) As T
        For Each child As Control In parent.Controls
            Dim found As T = TryCast(child, T)
            If found IsNot Nothing AndAlso match(found) Then Return found
            found = Find(child, match)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Types path into a file dialog's name box and confirms it.</summary>
    Public Sub ChooseFile(ByVal dialog As Form, ByVal path As String)
        Find(Of ComboBox)(dialog, Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = path
        Dim confirm As Button = Find(Of Button)(dialog, Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open")
        confirm.PerformClick()
    End Sub

    ''' <summary>The text of a message box, read from the window itself.</summary>
    Public Function MessageText(ByVal box As Form) As String
        Dim field = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return CStr(field.GetValue(box))
    End Function
End Module
