''' <summary>New, Open, Save, Save As and Export through the main window's menus and tool bar.</summary>
Public Class FileTests

    <Fact>
    Public Sub TypingCountsWordsMarksModifiedAndFillsInTheComputerName()
        ' Fresh clears the text, Modified, the document path and name and the title, and resets
        ' the settings, so each test starts from an untitled, unmodified document.
        Dim f = Fresh()
        Ui.Run(Sub() f.TextBox1.Text = "one two" & vbCrLf & "[COMPUTERNAME]")
        ' The pause gives the window time to react to the new text before the checks run on the UI
        ' thread.
        Threading.Thread.Sleep(300)
        Ui.Run(Sub()
                   Assert.Equal("one two" & vbCrLf & Environment.MachineName, f.TextBox1.Text)
                   Assert.Equal("3", f.StatusStrip1.Items("ToolStripStatusLabel1").Text)
                   Assert.True(f.Modified)
                   Assert.True(f.Modifiedtext.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Both New entry points are covered: NewMenu for the first two rounds and NewItem for the
    ''' last. Each SavePrompt answer is registered before the click that raises the question.
    ''' </summary>
    <Fact>
    Public Sub NewAsksFirstAndCancelKeepsTheText()
        Dim f = Fresh()
        ' A language file that is turned on but gone leaves the question in English.
        Ui.Run(Sub()
                   f.TextBox1.Text = "draft"
                   QuickPad.My.MySettings.Default.UseLanguageFile = True
                   QuickPad.My.MySettings.Default.LanguageFileLocation = TempPath("gone.ini")
               End Sub)
        ' Cancel at the save question must leave the text and the document as they were.
        Ui.Expect(SavePrompt, Press("&Cancel"))
        Ui.Run(Sub() f.NewMenu.PerformClick())
        Ui.Settle()
        Ui.Run(Sub()
                   Assert.Equal("draft", f.TextBox1.Text)
                   ' Resetting here turns the missing language file off again, so the next round
                   ' does not run with it.
                   QuickPad.My.MySettings.Default.Reset()
               End Sub)
        ' Save, then cancelling the file dialog, keeps the text too.
        Ui.Expect(SavePrompt, Press("&Save"))
        ' Index 0 is the entry the open test treats as ANSI. Remember stays unticked, so the
        ' encoding dialog is not suppressed later.
        Ui.Expect("Choose Encoding - QuickPad", Encoding(0, False))
        ' Cancelling the Save As file dialog aborts the whole New, so the text remains and
        ' Modified stays True.
        Ui.Expect("Save As...", Press("Cancel"))
        Ui.Run(Sub() f.NewMenu.PerformClick())
        Ui.Settle()
        Ui.Run(Sub()
                   Assert.Equal("draft", f.TextBox1.Text)
                   Assert.True(f.Modified)
               End Sub)
        ' Don't Save discards the text. The window then returns to the state Fresh sets: empty,
        ' unmodified and titled Untitled.
        Ui.Expect(SavePrompt, Press("&Don't Save"))
        Ui.Run(Sub() f.NewItem.PerformClick())
        Ui.Settle()
        Ui.Run(Sub()
                   Assert.Equal("", f.TextBox1.Text)
                   Assert.False(f.Modified)
                   Assert.Equal("QuickPad - Untitled", f.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsksTheEncodingOnceRemembersItAndOverwritesTitledFiles()
        Dim f = Fresh()
        Dim first As String = TempPath("big.txt"), second As String = TempPath("again.txt")
        Ui.Run(Sub() f.TextBox1.Text = "café")
        Ui.Expect("Choose Encoding - QuickPad", Encoding(2, True))
        Ui.Expect("Save As...", Choose(first))
        Ui.Run(Sub() f.SaveMenu.PerformClick())
        Ui.Settle()
        ' ReadAllText with BigEndianUnicode decodes the accent correctly only if the file really
        ' is UTF-16 big endian.
        Assert.Equal("café", IO.File.ReadAllText(first, Text.Encoding.BigEndianUnicode))
        ' UTF-16 big endian files start with the byte order mark FE FF, so 0xFE is the first byte.
        Assert.Equal(&HFE, IO.File.ReadAllBytes(first)(0))
        Ui.Run(Sub()
                   ' The title is "QuickPad - " followed by the file name without its extension:
                   ' big.txt gives "QuickPad - big".
                   Assert.Equal("QuickPad - big", f.Text)
                   Assert.False(f.Modified)
                   Assert.Equal("Unicode big endian", QuickPad.My.MySettings.Default.LastEncoding)
               End Sub)
        ' Remembered: Save As goes straight to the file dialog, in the same encoding.
        Ui.Expect("Save As...", Choose(second))
        Ui.Run(Sub() f.SaveAsMenu.PerformClick())
        Ui.Settle()
        Assert.Equal(&HFE, IO.File.ReadAllBytes(second)(0))
        ' A titled document is overwritten in place, in the chosen encoding, from the tool bar and
        ' from the menu.
        Ui.Run(Sub()
                   f.TextBox1.Text = "changed"
                   ' For a titled document no answer is registered, so the save must go straight
                   ' to the existing file. PerformButtonClick presses the button part of the tool
                   ' bar item.
                   f.SaveItem.PerformButtonClick()
               End Sub)
        Assert.Equal("changed", IO.File.ReadAllText(second, Text.Encoding.BigEndianUnicode))
        Assert.Equal(&HFE, IO.File.ReadAllBytes(second)(0))
        Ui.Run(Sub()
                   f.TextBox1.Text = "menu"
                   f.SaveMenu.PerformClick()
               End Sub)
        Assert.Equal("menu", IO.File.ReadAllText(second, Text.Encoding.BigEndianUnicode))
        Assert.Equal(&HFE, IO.File.ReadAllBytes(second)(0))
    End Sub

    <Fact>
    Public Sub OpenSavesTheModifiedDocumentFirstThenLoadsTheChosenFile()
        Dim f = Fresh()
        Dim kept As String = TempPath("kept.txt"), other As String = TempPath("other.ini")
        IO.File.WriteAllText(other, "[Section]" & vbLf & "Key=Value")
        Ui.Run(Sub() f.TextBox1.Text = "keep mé")
        Ui.Expect(SavePrompt, Press("&Save"))
        Ui.Expect("Choose Encoding - QuickPad", Encoding(0, False))
        Ui.Expect("Save As...", Choose(kept))
        ' Four answers are lined up for the single Open click: the save question, the encoding,
        ' the Save As path and then the file to open.
        Ui.Expect("Open...", Choose(other))
        Ui.Run(Sub() f.OpenItem.PerformClick())
        Ui.Settle()
        ' ANSI is the system code page, which keeps the accent.
        Assert.Equal("keep mé", IO.File.ReadAllText(kept, Text.Encoding.Default))
        Ui.Run(Sub()
                   Assert.Equal("[Section]" & vbLf & "Key=Value", f.TextBox1.Text)
                   ' The title keeps only the base name, so other.ini gives "QuickPad - other".
                   Assert.Equal("QuickPad - other", f.Text)
                   Assert.False(f.Modified)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnExportedQuickPadFileIsEncryptedAndOpensAgain()
        Dim f = Fresh()
        ' The extension in capitals still marks a QuickPad file.
        Dim file As String = TempPath("export.QPF")
        Ui.Run(Sub() f.TextBox1.Text = "secret plan")
        Ui.Expect("Save As", Choose(file))
        Ui.Run(Sub() f.ExportMenu.PerformClick())
        Ui.Settle()
        ' Reading the file as text must not reveal the plain word, which shows the content was
        ' stored encrypted.
        Assert.DoesNotContain("secret", IO.File.ReadAllText(file))
        Ui.Run(Sub()
                   ' Clearing the text and Modified means Open asks no save question; no answer to
                   ' one is registered here.
                   f.TextBox1.Text = ""
                   f.Modified = False
               End Sub)
        Ui.Expect("Open...", Choose(file))
        Ui.Run(Sub() f.OpenMenu.PerformClick())
        Ui.Settle()
        Ui.Run(Sub()
                   Assert.Equal("secret plan", f.TextBox1.Text)
                   ' The ".QPF" extension is dropped from the title, the same as for .txt files.
                   Assert.Equal("QuickPad - export", f.Text)
                   ' Saved again from the tool bar, a .qpf stays encrypted and opens again.
                   f.TextBox1.Text = "second plan"
                   f.SaveItem.PerformButtonClick()
                   f.TextBox1.Text = ""
                   f.Modified = False
               End Sub)
        Ui.Expect("Open...", Choose(file))
        Ui.Run(Sub() f.OpenMenu.PerformClick())
        Ui.Settle()
        Ui.Run(Sub()
                   Assert.Equal("second plan", f.TextBox1.Text)
                   f.TextBox1.Text = "third plan"
                   ' The menu save on the titled .qpf writes again with no dialog. The check after
                   ' it confirms the file is still unreadable as plain text.
                   f.SaveMenu.PerformClick()
               End Sub)
        Assert.DoesNotContain("plan", IO.File.ReadAllText(file))
    End Sub
End Class
