''' <summary>
''' Starts QuickPad.exe as a user does, in its own process on the test display with a fresh home
''' folder, and works it through the X server with xdotool and xclip.
''' </summary>
Public Class Desktop
    Implements IDisposable

    Public ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "quickpad-home-" & Guid.NewGuid().ToString("N"))
    Public Process As Process

    Public Sub Start(ByVal ParamArray args As String())
        Directory.CreateDirectory(Home)
        Dim info As New ProcessStartInfo("mono", "QuickPad.exe " & String.Join(" ", args.Select(Function(a) """" & a & """"))) With {
            .UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        info.EnvironmentVariables("HOME") = Home
        info.EnvironmentVariables("XDG_CONFIG_HOME") = Path.Combine(Home, ".config")
        info.EnvironmentVariables("XDG_DATA_HOME") = Path.Combine(Home, ".local", "share")
        Process = Process.Start(info)
    End Sub

    ''' <summary>The id of the first window whose title is title, waiting up to 30 seconds.</summary>
    Public Function WaitWindow(ByVal title As String) As String
        Dim deadline As Date = Now.AddSeconds(30)
        Do
            Dim id As String = Tool("xdotool", "search --name ""^" & title.Replace(".", "\.").Replace("?", ".").Replace("'", ".") & "$""").Split(ControlChars.Lf)(0).Trim()
            If id <> "" Then Return id
            If Now > deadline Then Throw New Exception("No window titled " & title)
            Threading.Thread.Sleep(200)
        Loop
    End Function

    ''' <summary>Focuses the window and sends it the keys, e.g. "ctrl+a".</summary>
    Public Sub Keys(ByVal window As String, ByVal ParamArray keys As String())
        Tool("xdotool", "windowfocus --sync " & window)
        For Each key As String In keys
            Tool("xdotool", "key --window " & window & " " & key)
            Threading.Thread.Sleep(300)
        Next
    End Sub

    ''' <summary>Clicks at x, y of the window, which also gives it the keyboard back after a dialog.</summary>
    Public Sub ClickAt(ByVal window As String, ByVal x As Integer, ByVal y As Integer)
        Tool("xdotool", "mousemove --window " & window & " " & x & " " & y & " click 1")
        Threading.Thread.Sleep(300)
    End Sub

    Public Sub Type(ByVal window As String, ByVal text As String)
        Tool("xdotool", "windowfocus --sync " & window)
        Tool("xdotool", "type --delay 30 """ & text & """")
        Threading.Thread.Sleep(300)
    End Sub

    ''' <summary>The editor's whole text, copied to the X clipboard with Ctrl+A and Ctrl+C.</summary>
    Public Function CopyAll(ByVal window As String) As String
        ' An empty clipboard first, so that what is read afterwards was copied now.
        Process.Start(New ProcessStartInfo("xclip", "-selection clipboard -i /dev/null") With {.UseShellExecute = False}).WaitForExit()
        ClickAt(window, 300, 150)
        Keys(window, "ctrl+a", "ctrl+c")
        Dim deadline As Date = Now.AddSeconds(10)
        Do
            Dim text As String = Tool("xclip", "-o -selection clipboard")
            If text <> "" OrElse Now > deadline Then Return text
            Threading.Thread.Sleep(300)
        Loop
    End Function

    Public Shared Function Tool(ByVal name As String, ByVal arguments As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo(name, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Process IsNot Nothing AndAlso Not Process.HasExited Then Process.Kill()
        Try
            Directory.Delete(Home, True)
        Catch
        End Try
    End Sub
End Class
