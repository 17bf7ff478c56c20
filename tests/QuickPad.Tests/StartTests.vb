''' <summary>Starting QuickPad.exe with and without a file, and leaving it, in a process of its own.</summary>
Public Class StartTests

    ''' <summary>
    ''' Each call makes its own folder named by a new GUID, so the file keeps exactly the name given
    ''' and files of different tests never clash.
    ''' </summary>
    Private Shared Function TempFile(ByVal name As String, ByVal text As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, name)
        IO.File.WriteAllText(file, text)
        Return file
    End Function

    <Fact>
    Public Sub StartsUntitledWithNoFile()
        Using app As New Desktop()
            app.Start()
            app.WaitWindow("QuickPad - Untitled")
        End Using
    End Sub

    <Fact>
    Public Sub StartsWithATextFileAndAQuickPadFile()
        Using app As New Desktop()
            ' The title drops the extension: notes.txt is expected to open as "QuickPad - notes",
            ' with the box holding exactly what was written.
            app.Start(TempFile("notes.txt", "plain words here"))
            Dim window As String = app.WaitWindow("QuickPad - notes")
            Assert.Equal("plain words here", app.CopyAll(window))
        End Using
        Using app As New Desktop()
            ' The file holds text encrypted with the program's own Encrypt and this key, so
            ' reading back "hidden text" shows it was decrypted on start.
            app.Start(TempFile("secret.QPF", QuickPad.Encryptions.Encrypt("hidden text", "YOUR_ENCRYPTION_KEY")))
            Dim window As String = app.WaitWindow("QuickPad - secret")
            Assert.Equal("hidden text", app.CopyAll(window))
        End Using
    End Sub

    <Fact>
    Public Sub AMissingOrUnreadableFileGivesTheErrorBox()
        Using app As New Desktop()
            ' A missing path expects a box titled "Error!", while a .qpf file of plain text
            ' expects "ERROR!"; titles are matched case included.
            app.Start(Path.Combine(Path.GetTempPath(), "no-such-file.txt"))
            app.WaitWindow("Error!")
        End Using
        Using app As New Desktop()
            app.Start(TempFile("broken.qpf", "not a QuickPad file"))
            app.WaitWindow("ERROR!")
        End Using
    End Sub

    <Fact>
    Public Sub ExitAsksToSaveAModifiedDocument()
        Using app As New Desktop()
            app.Start()
            Dim window As String = app.WaitWindow("QuickPad - Untitled")
            app.Type(window, "unsaved")
            ' After Alt+C answers the save prompt, the program must still be running a second
            ' later.
            app.Keys(app.CloseAndWaitForPrompt(window), "alt+c")
            Assert.False(app.Process.WaitForExit(1000))
            ' The start screen's exit button asks too. Alt is pressed again because the prompt closed
            ' before it heard Alt+C's Alt let go.
            app.ClickAt(window, 300, 150)
            ' Shift+F12 is expected to open the Welcome screen, where Tab, Tab and Space reach its
            ' exit button; Alt+D on the save prompt then lets the process end.
            app.Keys(window, "alt", "shift+F12")
            app.Keys(app.WaitWindow("QuickPad - Welcome"), "Tab", "Tab", "space")
            app.Keys(app.WaitWindow(SavePrompt), "alt+d")
            Assert.True(app.Process.WaitForExit(20000))
        End Using
    End Sub

    <Fact>
    Public Sub ExitSavesTheSettingsWithTheirValues()
        Using app As New Desktop()
            app.Start()
            Dim window As String = app.WaitWindow("QuickPad - Untitled")
            app.Keys(window, "alt+F4")
            Assert.True(app.Process.WaitForExit(20000))
            Dim saved As String = IO.File.ReadAllText(Directory.GetFiles(app.Home, "user.config", SearchOption.AllDirectories).Single())
            ' Line endings are reduced to LF first, so the check holds for a file written with
            ' CRLF or LF.
            Assert.Contains("<setting name=""TextBackcolor"" serializeAs=""String"">" & vbLf & "    <value>White</value>", saved.Replace(vbCrLf, vbLf))
        End Using
    End Sub
End Class
