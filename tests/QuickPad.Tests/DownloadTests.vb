''' <summary>Download a language file from the Options menu, through the stand-in download site.</summary>
Public Class DownloadTests
    ''' <summary>
    ''' Title of the language download dialog, which each test passes to Ui.Expect so that its
    ''' handler runs once that window opens.
    ''' </summary>
    Private Const Title As String = "Download a language file..."

    ''' <summary>Lets the window work until done says so, or 20 seconds have passed.</summary>
    Private Shared Sub WaitUntil(ByVal done As Func(Of Boolean))
        ' The handlers that call this run on the same thread as the dialog, so DoEvents is what
        ' lets the dialog's queued events, such as the end of a download, take place during the
        ' wait. On timeout it returns quietly, and the steps or asserts after it fail instead.
        Dim deadline As Date = Now.AddSeconds(20)
        Do Until done() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Puts back the texts a language file changes: those of the main window, which lives for the
    ''' whole run, as they are now, and those of the dialogs by dropping their default instances.
    ''' </summary>
    Private Shared Function KeepTexts(ByVal main As Form) As Action
        Dim restore As New List(Of Action)
        ' The form is not one of its own fields, so its title is kept here apart from the loop
        ' below.
        Dim title As String = main.Text
        restore.Add(Sub() main.Text = title)
        ' Takes public and non-public instance fields alike, so every designer-made control and
        ' menu item of the main window is reached.
        For Each field As Reflection.FieldInfo In main.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
            Dim part As Object = field.GetValue(main)
            If TypeOf part Is Control OrElse TypeOf part Is ToolStripItem Then
                ' part is typed Object, so Text is read and later set by late binding. This covers
                ' both Control and ToolStripItem, which share no base type that has Text.
                Dim text As String = part.Text
                restore.Add(Sub() part.Text = text)
            End If
        Next
        Return Sub()
                   restore.ForEach(Sub(undo) undo())
                   ' Setting a My.Forms default instance to Nothing disposes it. The next use then
                   ' builds a new form with its designer texts, undoing what the language file
                   ' changed in the dialogs.
                   With QuickPad.My.MyProject.Forms
                       .About = Nothing
                       .ChooseEncoding = Nothing
                       .DownloadLanugageFile = Nothing
                       .findReplaceForm = Nothing
                       .Settings = Nothing
                       .UploadPasteBin = Nothing
                   End With
               End Sub
    End Function

    ''' <summary>A port of this machine that nothing listens on.</summary>
    Private Shared Function ClosedPort() As Integer
        ' Port 0 lets the system pick a free port. Once the listener stops, nothing listens there,
        ' so a connection to it is refused at once.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        ClosedPort = DirectCast(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
    End Function

    <Fact>
    Public Sub TheChosenLanguageIsDownloadedAndSavedInTheSettings()
        Dim f = Fresh()
        ' Removed first so that the file compared below can only come from this download.
        Dim folder As String = FileIO.SpecialDirectories.CurrentUserApplicationData & "\QuickPad\LanguageFiles\"
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Dim languages As String() = Nothing
        Dim failed As Boolean = False
        ' Captured before the language file applies its texts, so the Finally block can put them
        ' back.
        Dim restore As Action = Ui.Run(Function() KeepTexts(f))
        Try
            StandIn.UseAsProxy()
            Ui.Expect(Title, Sub(w)
                                 Dim dialog As QuickPad.DownloadLanugageFile = DirectCast(w, QuickPad.DownloadLanugageFile)
                                 WaitUntil(Function() dialog.SelectLanguage.Enabled)
                                 languages = dialog.SelectLanguage.Items.Cast(Of String).ToArray()
                                 ' A download that fails is reported, and a language can be chosen again.
                                 Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & ClosedPort())
                                 Ui.Click(dialog, "&Download")
                                 WaitUntil(Function() failed AndAlso dialog.DownloadButton.Enabled)
                                 StandIn.UseAsProxy()
                                 dialog.SelectLanguage.SelectedItem = "Suomi"
                                 Ui.Click(dialog, "&Download")
                             End Sub)
            Ui.Expect("ERROR!", Sub(box)
                                    failed = True
                                    box.Close()
                                End Sub)
            ' Both handlers are registered before this click opens the dialog, so neither window
            ' is missed.
            Ui.Run(Sub() f.DownloadMenu.PerformClick())
            Ui.Settle()
            Assert.Equal({"Deutsch", "Suomi"}, languages)
            Dim site As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "StandInServer", "www", "QuickPad Languages", "Suomi.ini")
            Assert.Equal(IO.File.ReadAllText(site), IO.File.ReadAllText(folder & "Suomi.ini"))
            Ui.Run(Sub()
                       Assert.Equal(folder & "Suomi.ini", QuickPad.My.MySettings.Default.LanguageFileLocation)
                       Assert.True(QuickPad.My.MySettings.Default.UseLanguageFile)
                       Assert.False(QuickPad.My.MyProject.Forms.DownloadLanugageFile.Visible)
                   End Sub)
        Finally
            ' Runs even when an assert fails, so later tests start with default settings and
            ' texts.
            Ui.Run(Sub()
                       restore()
                       QuickPad.My.MySettings.Default.Reset()
                       QuickPad.My.MySettings.Default.Save()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub AnUnreachableSiteGivesTheErrorBoxAndCancelStillCloses()
        Dim f = Fresh()
        Dim closed As Integer = ClosedPort()
        ' Kept so the Finally block can restore whatever proxy was set before, whatever this test
        ' does.
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Dim message As String = Nothing
        ' Starts at -1 so that a dialog handler that never ran is told apart from an empty list.
        Dim listed As Integer = -1
        Dim buttons As Boolean() = Nothing
        Try
            ' Set before the dialog opens, so the language list itself cannot load.
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & closed)
            Ui.Expect(Title, Sub(w)
                                 Dim dialog As QuickPad.DownloadLanugageFile = DirectCast(w, QuickPad.DownloadLanugageFile)
                                 ' message is set by the "ERROR!" handler, so the state recorded
                                 ' next is the state after the failure was reported.
                                 WaitUntil(Function() message IsNot Nothing)
                                 listed = dialog.SelectLanguage.Items.Count
                                 buttons = {dialog.DownloadButton.Enabled, dialog.SelectLanguage.Enabled, dialog.CancelButton.Enabled}
                                 Ui.Click(dialog, "&Cancel")
                             End Sub)
            Ui.Expect("ERROR!", Sub(box)
                                    message = Ui.MessageText(box)
                                    box.Close()
                                End Sub)
            Ui.Run(Sub() f.DownloadMenu.PerformClick())
            Ui.Settle()
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
        End Try
        Assert.NotEmpty(message)
        Assert.Equal(0, listed)
        ' After the failure only Cancel may stay usable: Download and the list stay disabled.
        Assert.Equal({False, False, True}, buttons)
        Ui.Run(Sub() Assert.False(QuickPad.My.MyProject.Forms.DownloadLanugageFile.Visible))
    End Sub
End Class
