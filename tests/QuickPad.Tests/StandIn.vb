''' <summary>
''' The stand-in server of stubs/, started once for the run on a free port of 127.0.0.1, with the
''' developer key TESTKEY and the account alice:secret. The program reaches the download site
''' through it as through http_proxy, and PasteBin through its address setting.
''' </summary>
Public Module StandIn
    Private _server As Process
    Private _port As Integer

    Public ReadOnly Property Port As Integer
        Get
            If _server Is Nothing Then
                Dim exe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "StandInServer", "bin", "Debug", "net48", "StandInServer.exe"))
                _server = Process.Start(New ProcessStartInfo("mono", """" & exe & """ --port 0 --devkey TESTKEY --user alice:secret") With {
                    .UseShellExecute = False, .RedirectStandardOutput = True})
                _port = CInt(_server.StandardOutput.ReadLine().Split(":"c).Last())
                AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() _server.Kill()
            End If
            Return _port
        End Get
    End Property

    ''' <summary>Sends the program's web requests through the stand-in, as http_proxy does.</summary>
    Public Sub UseAsProxy()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & Port)
    End Sub

    ''' <summary>Points the PasteBin settings at the stand-in.</summary>
    Public Sub UseForPasteBin(ByVal developerKey As String)
        QuickPad.My.MySettings.Default("PasteBinApiAddress") = "http://127.0.0.1:" & Port & "/api/"
        QuickPad.My.MySettings.Default("PasteBinDeveloperKey") = developerKey
    End Sub
End Module
