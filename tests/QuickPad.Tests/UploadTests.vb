''' <summary>Upload to PasteBin from the Upload menu, against the stand-in's PasteBin API.</summary>
Public Class UploadTests
    ''' <summary>
    ''' Both the upload dialog and the box showing a paste's address bear this title, so the box
    ''' reads "Upload to PasteBin: address".
    ''' </summary>
    Private Const Title As String = "Upload to PasteBin"

    ''' <summary>
    ''' Clicks Upload, answers the message boxes it shows and closes the dialog. The boxes are
    ''' answered here, since the success box bears the dialog's own title and Ui.Expect would pick
    ''' the dialog. Gives each box as "title: text".
    ''' </summary>
    Private Shared Function Upload(ByVal dialog As QuickPad.UploadPasteBin) As List(Of String)
        Dim boxes As New List(Of String)
        Dim answered As New List(Of Form)
        ' PerformClick runs the upload on this thread, and each message box it opens runs its own
        ' message loop; this Windows Forms timer ticks inside those loops, which is how boxes get
        ' read and closed before the click returns.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       ' The answered list keeps a box that is still visible while
                                       ' closing from being recorded twice.
                                       If box.Visible AndAlso box.GetType().Name = "MessageBoxForm" AndAlso Not answered.Contains(box) Then
                                           answered.Add(box)
                                           boxes.Add(box.Text & ": " & Ui.MessageText(box))
                                           box.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        dialog.UploadButton.PerformClick()
        timer.Dispose()
        dialog.CloseButton.PerformClick()
        Return boxes
    End Function

    ''' <summary>The fields of a posted application/x-www-form-urlencoded body.</summary>
    Private Shared Function Fields(ByVal body As String) As Dictionary(Of String, String)
        ' Each pair is split at = and both sides are unescaped after + becomes a space, so
        ' "api_paste_code=a+b%26c" gives the value "a b&c"; a key sent twice makes ToDictionary
        ' throw.
        Return body.Split("&"c).Select(Function(pair) pair.Split("="c).Select(Function(part) Uri.UnescapeDataString(part.Replace("+", " "))).ToArray()) _
                   .ToDictionary(Function(pair) pair(0), Function(pair) pair(1))
    End Function

    <Fact>
    Public Sub AGuestPasteOfTheDocumentIsServedAtTheAddressShown()
        Dim f = Fresh()
        Dim boxes As List(Of String) = Nothing
        Dim document As String = Nothing
        Ui.Run(Sub()
                   StandIn.UseForPasteBin("TESTKEY")
                   ' The text mixes non-ASCII letters, a line break and &, % and =, all of which
                   ' must survive the form-encoded post and come back unchanged.
                   f.TextBox1.Text = "Grüße aus QuickPad" & vbCrLf & "zweite Zeile & 100% mehr = gut"
                   document = f.TextBox1.Text
               End Sub)
        Ui.Expect(Title, Sub(w)
                             Dim dialog As QuickPad.UploadPasteBin = DirectCast(w, QuickPad.UploadPasteBin)
                             dialog.ComboItem.SelectedIndex = 0
                             dialog.ExpireList.SelectedIndex = 0
                             dialog.AddAccount.Checked = False
                             dialog.PasteNameBox.Text = "greeting"
                             boxes = Upload(dialog)
                         End Sub)
        Ui.Run(Sub() f.UploadPastebin.PerformClick())
        Ui.Settle()
        Dim shown As String = Assert.Single(boxes)
        Assert.Matches("^" & Title & ": http://127\.0\.0\.1:" & StandIn.Port & "/[A-Za-z0-9]{8}$", shown)
        Using client As New Net.WebClient With {.Proxy = Nothing, .Encoding = Text.Encoding.UTF8}
            ' Substring skips the title and ": ", 18 + 2 = 20 characters, leaving only the
            ' address.
            Assert.Equal(document, client.DownloadString(shown.Substring(Title.Length + 2)))
        End Using
    End Sub

    <Fact>
    Public Sub AWrongPasswordEndsInTheLoginErrorAndMakesNoPaste()
        Dim f = Fresh()
        Dim boxes As List(Of String) = Nothing
        Dim accountBoxesEnabled As New List(Of Boolean)
        Ui.Run(Sub()
                   StandIn.UseForPasteBin("TESTKEY")
                   f.TextBox1.Text = "not for the public"
               End Sub)
        Ui.Expect(Title, Sub(w)
                             Dim dialog As QuickPad.UploadPasteBin = DirectCast(w, QuickPad.UploadPasteBin)
                             dialog.ComboItem.SelectedIndex = 1
                             dialog.ExpireList.SelectedIndex = 0
                             ' AddAccount is cleared and then set, recording after each whether
                             ' the name and password boxes are enabled; the expected result is
                             ' False, False, True, True.
                             For Each account As Boolean In {False, True}
                                 dialog.AddAccount.Checked = account
                                 accountBoxesEnabled.AddRange({dialog.UsernameBox.Enabled, dialog.PasswordBox.Enabled})
                             Next
                             dialog.UsernameBox.Text = "alice"
                             dialog.PasswordBox.Text = "wrong"
                             boxes = Upload(dialog)
                         End Sub)
        Ui.Run(Sub() f.UploadPastebin.PerformClick())
        Ui.Settle()
        Assert.Equal({False, False, True, True}, accountBoxesEnabled)
        ' The error is the only box: no address of a paste follows it.
        Assert.Equal({"ERROR!: Bad API request, invalid login"}, boxes)
    End Sub

    <Fact>
    Public Sub PrivateForOneDayIsPostedWithTheAccountsUserKey()
        Dim f = Fresh()
        ' Binding to port 0 lets the system pick a free port, which is read and released at once
        ' so the HttpListener below can take it.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = DirectCast(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim posts As New Dictionary(Of String, Dictionary(Of String, String))
        Dim boxes As List(Of String) = Nothing
        ' The default proxy is kept here and restored in Finally, since this test clears it for
        ' the whole program.
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Using listener As New Net.HttpListener()
            ' A recorder in place of PasteBin: it answers the login with a user key and the post
            ' with an address, and keeps the forms it was sent.
            listener.Prefixes.Add("http://127.0.0.1:" & port & "/api/")
            listener.Start()
            Dim server As Threading.Tasks.Task = Threading.Tasks.Task.Run(
                Sub()
                    ' Answers follow request order: the first request, the login, receives the
                    ' user key and the second, the post, receives the address; after two requests
                    ' the task ends, which server.Wait checks.
                    For Each answer As String In {"0123456789abcdef0123456789abcdef", "http://127.0.0.1:" & port & "/Zz9Yy8Xx"}
                        Dim context As Net.HttpListenerContext = listener.GetContext()
                        Using reader As New StreamReader(context.Request.InputStream)
                            ' Forms are stored by request path, so the login and the post can be
                            ' checked separately.
                            posts(context.Request.Url.AbsolutePath) = Fields(reader.ReadToEnd())
                        End Using
                        Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(answer)
                        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                        context.Response.Close()
                    Next
                End Sub)
            Try
                Ui.Run(Sub()
                           StandIn.UseForPasteBin("TESTKEY")
                           ' This replaces the address UseForPasteBin just set, keeping its
                           ' developer key, so the program talks to the recorder.
                           QuickPad.My.MySettings.Default("PasteBinApiAddress") = "http://127.0.0.1:" & port & "/api/"
                           ' Without a default proxy the requests reach the recorder directly, not
                           ' through a proxy an earlier test set with UseAsProxy.
                           Net.WebRequest.DefaultWebProxy = Nothing
                           f.TextBox1.Text = "plan for tomorrow"
                       End Sub)
                Ui.Expect(Title, Sub(w)
                                     Dim dialog As QuickPad.UploadPasteBin = DirectCast(w, QuickPad.UploadPasteBin)
                                     ' These indexes are expected to post api_paste_private 2 and
                                     ' api_paste_expire_date 1D, as checked below.
                                     dialog.ComboItem.SelectedIndex = 2
                                     dialog.ExpireList.SelectedIndex = 3
                                     dialog.AddAccount.Checked = True
                                     dialog.UsernameBox.Text = "alice"
                                     dialog.PasswordBox.Text = "secret"
                                     dialog.PasteNameBox.Text = "plan"
                                     boxes = Upload(dialog)
                                 End Sub)
                Ui.Run(Sub() f.UploadPastebin.PerformClick())
                Ui.Settle()
                Assert.True(server.Wait(5000))
            Finally
                Net.WebRequest.DefaultWebProxy = proxy
            End Try
        End Using
        Assert.Equal({Title & ": http://127.0.0.1:" & port & "/Zz9Yy8Xx"}, boxes)
        Dim login As Dictionary(Of String, String) = posts("/api/api_login.php")
        Assert.Equal("TESTKEY", login("api_dev_key"))
        Assert.Equal("alice", login("api_user_name"))
        Assert.Equal("secret", login("api_user_password"))
        Dim paste As Dictionary(Of String, String) = posts("/api/api_post.php")
        Assert.Equal("TESTKEY", paste("api_dev_key"))
        Assert.Equal("paste", paste("api_option"))
        Assert.Equal("plan for tomorrow", paste("api_paste_code"))
        Assert.Equal("plan", paste("api_paste_name"))
        Assert.Equal("2", paste("api_paste_private"))
        Assert.Equal("1D", paste("api_paste_expire_date"))
        ' The post must carry the user key the recorder gave the login, showing it was passed from
        ' the login answer into the post.
        Assert.Equal("0123456789abcdef0123456789abcdef", paste("api_user_key"))
    End Sub
End Class
