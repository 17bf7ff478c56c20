' Stand-in for the QuickPad download site (www.downloads.example) and for PasteBin's API, which
' this machine cannot reach. It listens on 127.0.0.1 only and answers one HTTP request per
' connection, each on a thread of its own. Requests may come plain ("GET /path") or proxy-style
' ("GET http://host/path", as Mono sends them when http_proxy points here); the host is ignored.
' GET serves a stored paste (see PasteBin.vb) or else a file from the data folder; POST serves
' the two PasteBin API addresses.
'
' Usage: StandInServer.exe [--port N] [--devkey KEY]... [--user NAME:PASSWORD]...
Module Program
    Private _port As Integer = 8642
    Private ReadOnly _dataFolder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www")

    Function Main(ByVal args As String()) As Integer
        Dim i As Integer = 0
        While i < args.Length
            If i + 1 >= args.Length Then Return Usage("missing value after " & args(i))
            Dim value As String = args(i + 1)
            Select Case args(i)
                Case "--port"
                    If Not Integer.TryParse(value, _port) OrElse _port < 0 OrElse _port > 65535 Then Return Usage("bad port: " & value)
                Case "--devkey"
                    PasteBin.DevKeys.Add(value)
                Case "--user"
                    Dim colon As Integer = value.IndexOf(":"c)
                    If colon <= 0 Then Return Usage("--user needs NAME:PASSWORD")
                    PasteBin.Accounts(value.Substring(0, colon)) = value.Substring(colon + 1)
                Case Else
                    Return Usage("unknown option: " & args(i))
            End Select
            i += 2
        End While

        Dim listener As New TcpListener(IPAddress.Loopback, _port)
        Try
            listener.Start()
        Catch ex As SocketException
            Console.Error.WriteLine("cannot listen on 127.0.0.1:" & _port & ": " & ex.Message)
            Return 1
        End Try
        ' With --port 0 the system picks a free port; paste addresses must name the real one.
        _port = DirectCast(listener.LocalEndpoint, IPEndPoint).Port
        Console.WriteLine("listening on 127.0.0.1:" & _port)
        Console.Out.Flush()

        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim worker As New Thread(AddressOf Serve)
            worker.IsBackground = True
            worker.Start(client)
        Loop
    End Function

    Private Function Usage(ByVal problem As String) As Integer
        Console.Error.WriteLine(problem)
        Console.Error.WriteLine("usage: StandInServer.exe [--port N] [--devkey KEY]... [--user NAME:PASSWORD]...")
        Return 2
    End Function

    ''' <summary>Reads one request from the connection, answers it and closes the connection.</summary>
    Private Sub Serve(ByVal state As Object)
        Using client As TcpClient = DirectCast(state, TcpClient)
            Try
                client.ReceiveTimeout = 30000
                client.SendTimeout = 30000
                Dim stream As NetworkStream = client.GetStream()
                Dim head As String = ReadHead(stream)
                If head Is Nothing Then Return

                Dim lines As String() = head.Split(ControlChars.Lf)
                Dim parts As String() = lines(0).Split(" "c)
                If parts.Length <> 3 OrElse Not parts(2).StartsWith("HTTP/1.") Then
                    SendText(stream, 400, "Bad Request", "Bad request")
                    Return
                End If
                Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For n As Integer = 1 To lines.Length - 1
                    Dim colon As Integer = lines(n).IndexOf(":"c)
                    If colon > 0 Then headers(lines(n).Substring(0, colon).Trim()) = lines(n).Substring(colon + 1).Trim()
                Next

                Dim length As Integer = 0
                Dim lengthText As String = Nothing
                If headers.TryGetValue("Content-Length", lengthText) Then
                    If Not Integer.TryParse(lengthText, length) OrElse length < 0 Then
                        SendText(stream, 400, "Bad Request", "Bad Content-Length")
                        Return
                    End If
                End If
                ' .NET and Mono send "Expect: 100-continue" with a POST and wait a moment for
                ' this answer before they send the body.
                Dim expect As String = Nothing
                If length > 0 AndAlso headers.TryGetValue("Expect", expect) AndAlso expect.Equals("100-continue", StringComparison.OrdinalIgnoreCase) Then
                    Dim goOn As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
                    stream.Write(goOn, 0, goOn.Length)
                End If
                Dim body(length - 1) As Byte
                Dim got As Integer = 0
                While got < length
                    Dim count As Integer = stream.Read(body, got, length - got)
                    If count = 0 Then Return
                    got += count
                End While

                Respond(stream, parts(0), RequestPath(parts(1)), Encoding.UTF8.GetString(body))
            Catch ex As Exception
                ' A client that goes away or sends nonsense only loses its own connection.
                Console.Error.WriteLine(ex.GetType().Name & ": " & ex.Message)
            End Try
        End Using
    End Sub

    Private Sub Respond(ByVal stream As Stream, ByVal method As String, ByVal urlPath As String, ByVal body As String)
        If method = "POST" AndAlso urlPath = "/api/api_login.php" Then
            SendText(stream, 200, "OK", PasteBin.Login(PasteBin.ParseForm(body)))
        ElseIf method = "POST" AndAlso urlPath = "/api/api_post.php" Then
            SendText(stream, 200, "OK", PasteBin.Post(PasteBin.ParseForm(body), "http://127.0.0.1:" & _port & "/"))
        ElseIf method = "GET" Then
            Dim pasteText As String = PasteBin.Find(urlPath)
            Dim fileName As String = DataFile(urlPath)
            If pasteText IsNot Nothing Then
                SendText(stream, 200, "OK", pasteText)
            ElseIf fileName IsNot Nothing Then
                Dim contentType As String = "application/octet-stream"
                If fileName.EndsWith(".ini", StringComparison.OrdinalIgnoreCase) OrElse fileName.EndsWith(".txt", StringComparison.OrdinalIgnoreCase) Then
                    contentType = "text/plain; charset=utf-8"
                End If
                Send(stream, 200, "OK", contentType, File.ReadAllBytes(fileName))
            Else
                SendText(stream, 404, "Not Found", "Not found")
            End If
        ElseIf method = "POST" Then
            SendText(stream, 404, "Not Found", "Not found")
        Else
            SendText(stream, 405, "Method Not Allowed", "Method not allowed")
        End If
    End Sub

    ''' <summary>
    ''' The request head up to the empty line, as text with the carriage returns removed, or
    ''' Nothing when the connection ends first or the head is too long.
    ''' </summary>
    Private Function ReadHead(ByVal stream As Stream) As String
        Dim bytes As New List(Of Byte)
        Dim lineStart As Integer = 0
        Do
            Dim b As Integer = stream.ReadByte()
            If b < 0 OrElse bytes.Count > 65536 Then Return Nothing
            If b = 10 Then
                Dim lineLength As Integer = bytes.Count - lineStart
                If lineLength = 0 OrElse (lineLength = 1 AndAlso bytes(lineStart) = 13) Then
                    Return Encoding.UTF8.GetString(bytes.ToArray()).Replace(vbCr, "").TrimEnd(ControlChars.Lf)
                End If
                bytes.Add(10)
                lineStart = bytes.Count
            Else
                bytes.Add(CByte(b))
            End If
        Loop
    End Function

    ''' <summary>
    ''' The decoded path of a request target, with any scheme and host of an absolute address and
    ''' any query removed. "http://host/QuickPad%20Languages/x.ini?a" gives "/QuickPad Languages/x.ini".
    ''' </summary>
    Private Function RequestPath(ByVal target As String) As String
        Dim scheme As Integer = target.IndexOf("://", StringComparison.Ordinal)
        If Not target.StartsWith("/") AndAlso scheme >= 0 Then
            Dim slash As Integer = target.IndexOf("/"c, scheme + 3)
            target = If(slash < 0, "/", target.Substring(slash))
        End If
        Dim cut As Integer = target.IndexOfAny(New Char() {"?"c, "#"c})
        If cut >= 0 Then target = target.Substring(0, cut)
        Return Uri.UnescapeDataString(target)
    End Function

    ''' <summary>The file in the data folder that the path names, or Nothing when there is none.</summary>
    Private Function DataFile(ByVal urlPath As String) As String
        Dim relative As String = urlPath.TrimStart("/"c)
        If relative = "" Then Return Nothing
        Dim full As String = Path.Combine(_dataFolder, relative.Replace("/"c, Path.DirectorySeparatorChar))
        If File.Exists(full) Then Return full
        Return Nothing
    End Function

    Private Sub SendText(ByVal stream As Stream, ByVal status As Integer, ByVal reason As String, ByVal text As String)
        Send(stream, status, reason, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes(text))
    End Sub

    Private Sub Send(ByVal stream As Stream, ByVal status As Integer, ByVal reason As String, ByVal contentType As String, ByVal body As Byte())
        Dim head As String = "HTTP/1.1 " & status & " " & reason & vbCrLf &
                             "Content-Type: " & contentType & vbCrLf &
                             "Content-Length: " & body.Length & vbCrLf &
                             "Connection: close" & vbCrLf & vbCrLf
        Dim headBytes As Byte() = Encoding.ASCII.GetBytes(head)
        stream.Write(headBytes, 0, headBytes.Length)
        stream.Write(body, 0, body.Length)
        stream.Flush()
    End Sub
End Module
