''' <summary>
''' Starts QuickPad.exe as a user does, in its own process with a fresh home folder on an X
''' display of its own, and works it through that display with xdotool and xclip.
''' </summary>
Public Class Desktop
    Implements IDisposable

    Public ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "quickpad-home-" & Guid.NewGuid().ToString("N"))
    Public Process As Process
    Private _display As String = Environment.GetEnvironmentVariable("DISPLAY")
    Private _screen As Process

    Public Sub Start(ByVal ParamArray args As String())
        Directory.CreateDirectory(Home)
        ' Xvfb picks a free display itself and names it on its output.
        _screen = Process.Start(New ProcessStartInfo("Xvfb", "-displayfd 1 -screen 0 1024x768x24 -nolisten tcp") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        _display = ":" & _screen.StandardOutput.ReadLine().Trim()
        Dim info As New ProcessStartInfo("mono", "QuickPad.exe " & String.Join(" ", args.Select(Function(a) """" & a & """"))) With {
            .UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        info.EnvironmentVariables("HOME") = Home
        info.EnvironmentVariables("XDG_CONFIG_HOME") = Path.Combine(Home, ".config")
        info.EnvironmentVariables("XDG_DATA_HOME") = Path.Combine(Home, ".local", "share")
        info.EnvironmentVariables("DISPLAY") = _display
        Process = Process.Start(info)
    End Sub

    ''' <summary>The id of the first window whose title is title, waiting up to 30 seconds.</summary>
    Public Function WaitWindow(ByVal title As String) As String
        Dim deadline As Date = Now.AddSeconds(30)
        Do
            Dim id As String = X("xdotool", "search --name ""^" & title.Replace(".", "\.").Replace("?", ".").Replace("'", ".") & "$""").Split(ControlChars.Lf)(0).Trim()
            If id <> "" Then Return id
            If Now > deadline Then Throw New Exception("No window titled " & title)
            Threading.Thread.Sleep(200)
        Loop
    End Function

    ''' <summary>Focuses the window and sends it the keys, e.g. "ctrl+a".</summary>
    Public Sub Keys(ByVal window As String, ByVal ParamArray keys As String())
        X("xdotool", "windowfocus --sync " & window)
        For Each key As String In keys
            X("xdotool", "key --window " & window & " " & key)
            Threading.Thread.Sleep(300)
        Next
    End Sub

    ''' <summary>Clicks at x, y of the window, which also gives it the keyboard back after a dialog.</summary>
    Public Sub ClickAt(ByVal window As String, ByVal x As Integer, ByVal y As Integer)
        Me.X("xdotool", "mousemove --window " & window & " " & x & " " & y & " click 1")
        Threading.Thread.Sleep(300)
    End Sub

    Public Sub Type(ByVal window As String, ByVal text As String)
        X("xdotool", "windowfocus --sync " & window)
        X("xdotool", "type --delay 30 """ & text & """")
        Threading.Thread.Sleep(300)
    End Sub

    ''' <summary>
    ''' Clicks into the editor and presses Alt+F4 until the save prompt shows, and returns it. The
    ''' click gives the window the keyboard back after an earlier dialog.
    ''' </summary>
    Public Function CloseAndWaitForPrompt(ByVal window As String) As String
        For attempt As Integer = 1 To 5
            ClickAt(window, 300, 150)
            Keys(window, "alt+F4")
            Dim deadline As Date = Now.AddSeconds(5)
            Do
                Dim prompt As String = X("xdotool", "search --name ""^Save Changes to .Untitled..$""").Trim()
                If prompt <> "" Then Return prompt.Split(ControlChars.Lf)(0)
                Threading.Thread.Sleep(200)
            Loop Until Now > deadline
        Next
        Throw New Exception("No save prompt")
    End Function

    ''' <summary>The editor's whole text, copied to the X clipboard with Ctrl+A and Ctrl+C.</summary>
    Public Function CopyAll(ByVal window As String) As String
        ClickAt(window, 300, 150)
        Keys(window, "ctrl+a", "ctrl+c")
        Dim deadline As Date = Now.AddSeconds(10)
        Do
            Dim text As String = X("xclip", "-o -selection clipboard")
            If text <> "" OrElse Now > deadline Then Return text
            Threading.Thread.Sleep(300)
        Loop
    End Function

    ''' <summary>Runs an X tool on this desktop's display and returns what it printed.</summary>
    Public Function X(ByVal name As String, ByVal arguments As String) As String
        Return Tool(name, arguments, _display)
    End Function

    Public Shared Function Tool(ByVal name As String, ByVal arguments As String, Optional ByVal display As String = Nothing) As String
        Dim info As New ProcessStartInfo(name, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        If display IsNot Nothing Then info.EnvironmentVariables("DISPLAY") = display
        Using p As Process = Process.Start(info)
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Process IsNot Nothing AndAlso Not Process.HasExited Then Process.Kill()
        ' Stopped rather than killed, so that it removes its lock file.
        If _screen IsNot Nothing Then Tool("kill", _screen.Id.ToString())
        Try
            Directory.Delete(Home, True)
        Catch
        End Try
    End Sub
End Class
