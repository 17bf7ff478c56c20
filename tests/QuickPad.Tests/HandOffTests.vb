''' <summary>The jobs that start other programs: New Window and Insert character.</summary>
Public Class HandOffTests

    <Fact>
    Public Sub NewWindowOpensASecondQuickPad()
        Using app As New Desktop()
            app.Start()
            Dim window As String = app.WaitWindow("QuickPad - Untitled")
            app.Keys(window, "ctrl+w")
            Dim deadline As Date = Now.AddSeconds(30)
            Do Until app.X("xdotool", "search --name ""^QuickPad - Untitled$""").Trim().Split(ControlChars.Lf).Length >= 2
                If Now > deadline Then Throw New Exception("No second QuickPad window")
                Threading.Thread.Sleep(300)
            Loop
            ' The second one was started by its full path, the first by its name alone.
            Desktop.Tool("pkill", "-f " & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "QuickPad.exe"))
        End Using
    End Sub

    <Fact>
    Public Sub InsertCharacterStartsCharmap()
        Dim f = Fresh()
        Ui.Run(Sub() f.InsertCharacterMenu.PerformClick())
        Using app As New Desktop()
            app.WaitWindow("Character Map")
        End Using
        Desktop.Tool("pkill", "-f CharMap.exe")
    End Sub
End Class
