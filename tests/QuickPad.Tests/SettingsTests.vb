''' <summary>The QuickPad Settings dialog and the language files it chooses.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub SaveKeepsColoursFontEncodingAndLanguageAndAppliesThemAtOnce()
        Dim f = Fresh()
        ' Each argument becomes one line of the INI file. The keys set the File menu caption, the
        ' words label, the untitled name and the settings dialog title.
        Dim ini As String = LanguageFile("german.ini", "[File]", "FileMenu=&Datei", "[Messages]", "Words=Wörter:", "UntitledString=Unbenannt", "[SettingsDialog]", "Title=Einstellungen")
        Dim shown As String = Nothing, preview As Color
        ' The texts and looks are recorded before the language file changes them, and restored in
        ' the Finally block even when an assertion fails.
        Dim restore As Action = KeepLanguage()
        Try
            Ui.Expect("Settings - QuickPad", Sub(window)
                                                 Dim s = DirectCast(window, QuickPad.Settings)
                                                 s.TabControl1.SelectedTab = s.TabPage1
                                                 s.BackcolorButton.PerformClick()
                                                 s.TextcolorButton.PerformClick()
                                                 s.FontButton.PerformClick()
                                                 s.ChkBox.Checked = True
                                                 s.TabControl1.SelectedTab = s.TabPage2
                                                 ' The Change button's "Open" dialog is answered with
                                                 ' the INI path, which then appears in
                                                 ' LanguageFileTextBox.
                                                 s.ChangeButton.PerformClick()
                                                 shown = s.LanguageFileTextBox.Text
                                                 ' The preview is read before Save, so the yellow
                                                 ' back colour must already show while the dialog is
                                                 ' open.
                                                 preview = s.ExamplePreview.BackColor
                                                 s.SaveButton.PerformClick()
                                             End Sub)
            Ui.Expect("Color", PickColor(Color.Yellow))
            Ui.Expect("Color", PickColor(Color.Navy))
            Ui.Expect("Font", Sub(dialog)
                                  Pick(dialog, "16")
                                  Pick(dialog, "Bold")
                                  Ui.Click(dialog, "OK")
                              End Sub)
            Ui.Expect("Open", Choose(ini))
            Ui.Run(Sub() f.QuickPadSettingsMenu.PerformClick())
            Ui.Settle()
            Ui.Run(Sub()
                       Dim saved = QuickPad.My.MySettings.Default
                       Assert.Equal(ini, shown)
                       Assert.Equal(Color.Yellow.ToArgb(), preview.ToArgb())
                       Assert.Equal(Color.Yellow.ToArgb(), saved.TextBackcolor.ToArgb())
                       Assert.Equal(Color.Navy.ToArgb(), saved.FontColor.ToArgb())
                       ' The size is rounded because the font read back may not be exactly 16
                       ' points.
                       Assert.Equal(16, Math.Round(saved.Font.SizeInPoints))
                       Assert.True(saved.Font.Bold)
                       Assert.True(saved.DoNotShowEncoding)
                       Assert.True(saved.UseLanguageFile)
                       Assert.Equal(ini, saved.LanguageFileLocation)
                       Assert.Equal(Color.Yellow.ToArgb(), f.TextBox1.BackColor.ToArgb())
                       Assert.Equal(Color.Navy.ToArgb(), f.TextBox1.ForeColor.ToArgb())
                       Assert.Equal(saved.Font, f.TextBox1.Font)
                       Assert.Equal("&Datei", f.FileMenu.Text)
                       Assert.Equal("Wörter:", f.WordsLabel.Text)
                       ' The title is built from UntitledString, so "Unbenannt" replaces
                       ' "Untitled".
                       Assert.Equal("QuickPad - Unbenannt", f.Text)
                       Assert.Equal("Einstellungen", QuickPad.My.MyProject.Forms.Settings.Text)
                       Assert.False(QuickPad.My.MyProject.Forms.Settings.Visible)
                   End Sub)
        Finally
            Ui.Run(restore)
        End Try
    End Sub

    <Fact>
    Public Sub CloseDiscardsAndResetReturnsEverySettingToItsDefault()
        Dim f = Fresh()
        ' With no lines passed, the file is empty but exists, so it counts as a present language
        ' file.
        Dim ini As String = LanguageFile("kept.ini")
        Ui.Run(Sub()
                   Dim saved = QuickPad.My.MySettings.Default
                   saved.TextBackcolor = Color.Yellow
                   saved.FontColor = Color.Navy
                   saved.Font = New Font(FontFamily.GenericSerif, 16)
                   saved.LastEncoding = "UTF-8"
                   saved.DoNotShowEncoding = True
                   saved.UseLanguageFile = True
                   saved.LanguageFileLocation = ini
               End Sub)
        Dim cleared As String = Nothing
        Ui.Expect("Settings - QuickPad", Sub(window)
                                             Dim s = DirectCast(window, QuickPad.Settings)
                                             s.TabControl1.SelectedTab = s.TabPage2
                                             s.ClearButton.PerformClick()
                                             cleared = s.LanguageFileTextBox.Text
                                             s.ChkBox.Checked = False
                                             s.CloseButton.PerformClick()
                                         End Sub)
        Ui.Run(Sub() f.QuickPadSettingsMenu.PerformClick())
        Ui.Settle()
        Ui.Run(Sub()
                   Assert.Equal("", cleared)
                   Assert.Equal(ini, QuickPad.My.MySettings.Default.LanguageFileLocation)
                   Assert.True(QuickPad.My.MySettings.Default.DoNotShowEncoding)
               End Sub)
        Dim before As String = Nothing, after As String = Nothing
        Ui.Expect("Settings - QuickPad", Sub(window)
                                             Dim s = DirectCast(window, QuickPad.Settings)
                                             ' Shows is taken just before and just after Reset, so
                                             ' the dialog's display can be compared with the
                                             ' defaults.
                                             before = Shows(s)
                                             s.ResetButton.PerformClick()
                                             after = Shows(s)
                                             s.CloseButton.PerformClick()
                                         End Sub)
        Ui.Run(Sub() f.QuickPadSettingsMenu.PerformClick())
        Ui.Settle()
        Ui.Run(Sub()
                   Dim saved = QuickPad.My.MySettings.Default
                   Assert.Equal(Color.White, saved.TextBackcolor)
                   Assert.Equal(Color.Black, saved.FontColor)
                   Assert.Equal("ANSI", saved.LastEncoding)
                   Assert.False(saved.DoNotShowEncoding)
                   Assert.False(saved.UseLanguageFile)
                   Assert.Equal("", saved.LanguageFileLocation)
                   ' Shows joins its parts with spaces. With the defaults, White and Black give
                   ' "-1 -16777216", then the font button text, then "False". The trailing space
                   ' is the empty language file box.
                   Dim defaults As String = String.Format("{0} {1} {2}, {3}pt False ", Color.White.ToArgb(), Color.Black.ToArgb(), saved.Font.Name, saved.Font.SizeInPoints)
                   ' Yellow and Navy are -256 and -16777088 as ARGB, the font button reads "<serif
                   ' name>, 16pt", the box is ticked, and the INI path is shown.
                   Assert.Equal(String.Format("{0} {1} {2}, 16pt True {3}", Color.Yellow.ToArgb(), Color.Navy.ToArgb(), New Font(FontFamily.GenericSerif, 16).Name, ini), before)
                   Assert.Equal(defaults, after)
               End Sub)
    End Sub

    <Fact>
    Public Sub AMissingLanguageFileIsReportedAndTurnedOff()
        Dim f = Fresh()
        Dim message As String = Nothing
        Ui.Run(Sub()
                   QuickPad.My.MySettings.Default.UseLanguageFile = True
                   QuickPad.My.MySettings.Default.LanguageFileLocation = TempPath("gone.ini")
               End Sub)
        ' The error box is answered with OK after its text is captured. The Assert.StartsWith
        ' check only fixes the first sentence.
        Ui.Expect("ERROR!", Sub(box)
                                message = Ui.MessageText(box)
                                Ui.Click(box, "OK")
                            End Sub)
        ' An empty argument makes LoadLanguageFile use the path in the settings, which here points
        ' to a file that does not exist.
        Ui.Run(Sub() QuickPad.LoadLanguage.LoadLanguageFile(""))
        Ui.Settle()
        Assert.StartsWith("Language file has been deleted or moved.", message)
        Ui.Run(Sub()
                   Assert.False(QuickPad.My.MySettings.Default.UseLanguageFile)
                   Assert.Equal("", QuickPad.My.MySettings.Default.LanguageFileLocation)
                   ' After the error, the menu keeps its English caption.
                   Assert.Equal("&File", f.FileMenu.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSavedLanguageFileTranslatesTheMainWindowAndTheDialogs()
        Dim f = Fresh()
        Dim ini As String = LanguageFile("start.ini", "[Messages]", "Open=Öffnen", "[File]", "FileMenu=&Datei", "[FindDialog]", "ButtonFind=&Weitersuchen", "[AboutDialog]", "Title=Über QuickPad")
        Dim restore As Action = KeepLanguage()
        Try
            Ui.Run(Sub()
                       QuickPad.My.MySettings.Default.UseLanguageFile = True
                       QuickPad.My.MySettings.Default.LanguageFileLocation = ini
                       ' Loading at once changes the main window and the findReplaceForm and About
                       ' default instances, even though neither is open.
                       QuickPad.LoadLanguage.LoadLanguageFile("")
                       Assert.Equal("&Datei", f.FileMenu.Text)
                       ' The open dialog's title comes from the Open key of the [Messages]
                       ' section.
                       Assert.Equal("Öffnen", f.OpenFileDialog1.Title)
                       Assert.Equal("&Weitersuchen", QuickPad.My.MyProject.Forms.findReplaceForm.ButtonNext.Text)
                       Assert.Equal("Über QuickPad", QuickPad.My.MyProject.Forms.About.Text)
                   End Sub)
        Finally
            Ui.Run(restore)
        End Try
    End Sub

    Private Shared Function LanguageFile(ByVal name As String, ByVal ParamArray lines As String()) As String
        Dim file As String = TempPath(name)
        ' WriteAllLines writes each argument as one line. With no arguments the file is created
        ' empty.
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ''' <summary>What the dialog shows: back and text colour, font, remember box, language file.</summary>
    Private Shared Function Shows(ByVal s As QuickPad.Settings) As String
        ' The Boolean joins as "True" or "False", and an empty language file box leaves a trailing
        ' space.
        Return String.Join(" ", s.BackcolorButton.BackColor.ToArgb(), s.TextcolorButton.BackColor.ToArgb(), s.FontButton.Text, s.ChkBox.Checked, s.LanguageFileTextBox.Text)
    End Function

    ''' <summary>The answer to Mono's colour dialog: a click on the base colour swatch, then OK.</summary>
    Private Shared Function PickColor(ByVal wanted As Color) As Action(Of Form)
        Return Sub(dialog)
                   ' The swatch is found by the internal control type name and its InternalColor
                   ' property. The colours are compared with ToArgb, because Color equality also
                   ' compares names, so a named colour would not equal the same value read back.
                   Dim swatch As Control = Ui.Find(Of Control)(dialog, Function(c) c.GetType().Name = "SmallColorControl" AndAlso
                       CType(c.GetType().GetProperty("InternalColor").GetValue(c), Color).ToArgb() = wanted.ToArgb())
                   ' OnClick is protected, so reflection is used to make the swatch take the
                   ' colour before OK is pressed.
                   swatch.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(swatch, {EventArgs.Empty})
                   Ui.Click(dialog, "OK")
               End Sub
    End Function

    ''' <summary>Selects the entry item in whichever list of the dialog holds it.</summary>
    Private Shared Sub Pick(ByVal dialog As Form, ByVal item As String)
        ' The first ListBox holding an entry whose text equals item is used: the size list for
        ' "16" and the style list for "Bold". If no list holds it, list is Nothing and the next
        ' line fails.
        Dim list As ListBox = Ui.Find(Of ListBox)(dialog, Function(l) l.Items.Cast(Of Object).Any(Function(i) i.ToString() = item))
        list.SelectedIndex = list.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToList().IndexOf(item)
    End Sub

    ''' <summary>
    ''' A language file rewrites the texts of the shared main window and dialogs for the rest of the
    ''' run. This records them (with the document's colours and font); the action puts them back and
    ''' saves the default settings, so that the next run does not start with the language file.
    ''' </summary>
    Private Shared Function KeepLanguage() As Action
        ' Each undo step is captured on the UI thread together with the control it belongs to. The
        ' returned action replays the steps in the order they were recorded.
        Dim undo As New List(Of Action)
        Ui.Run(Sub()
                   Dim forms = QuickPad.My.MyProject.Forms
                   Dim box As TextBox = forms.Form1.TextBox1
                   ' The document box's colours and font are recorded here. Its text is not,
                   ' because text boxes are left out below.
                   Dim looks = {box.BackColor, box.ForeColor}, font As Font = box.Font
                   undo.Add(Sub()
                                box.BackColor = looks(0)
                                box.ForeColor = looks(1)
                                box.Font = font
                            End Sub)
                   For Each window As Form In New Form() {forms.Form1, forms.Settings, forms.ChooseEncoding, forms.About, forms.findReplaceForm, forms.DownloadLanugageFile, forms.UploadPasteBin}
                       Dim parts As New List(Of Object) From {window}
                       ' Along with the form itself, every instance field declared on the form's
                       ' own class is read. This reaches its controls, menus and dialogs but not
                       ' fields inherited from Form.
                       parts.AddRange(window.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.DeclaredOnly).Select(Function(field) field.GetValue(window)))
                       For Each part As Object In parts
                           If TypeOf part Is ComboBox Then
                               ' Combo box entries are copied with the selected index. Undo
                               ' refills the list and selects that index again, because a language
                               ' file can rewrite the entries.
                               Dim list As ComboBox = part, items As Object() = list.Items.Cast(Of Object).ToArray(), index As Integer = list.SelectedIndex
                               undo.Add(Sub()
                                            list.Items.Clear()
                                            list.Items.AddRange(items)
                                            list.SelectedIndex = index
                                        End Sub)
                           ElseIf TypeOf part Is FileDialog Then
                               Dim dialog As FileDialog = part, title As String = dialog.Title
                               undo.Add(Sub() dialog.Title = title)
                           ElseIf (TypeOf part Is Control AndAlso Not TypeOf part Is TextBoxBase) OrElse TypeOf part Is ToolStripItem Then
                               Dim target As Object = part, text As String = part.Text
                               ' Text is read and written late-bound through Object, and only
                               ' written back when it differs from what was recorded.
                               undo.Add(Sub() If target.Text <> text Then target.Text = text)
                           End If
                       Next
                   Next
               End Sub)
        ' After the texts are restored, the settings are reset and saved, so the stored defaults
        ' no longer name a language file.
        Return Sub()
                   undo.ForEach(Sub(a) a())
                   QuickPad.My.MySettings.Default.Reset()
                   QuickPad.My.MySettings.Default.Save()
               End Sub
    End Function
End Class
