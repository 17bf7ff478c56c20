' Runs the editor form's document lifecycle: it loads a file named on the command line at startup,
' opens files through the open dialog, saves through the Save menu or the save dialog, and asks
' about unsaved changes before the window closes. A timer keeps the edit menus in step with the
' text box and clipboard. The handlers share state through Modified, Newdoc, Opendoc, Closingform,
' Allowclose, Doclocation, Docname and Encoding. A caller sets the flags before it calls
' AskToSaveChanges or shows a dialog, and the save handlers read them to decide what happens after
' the write. Paths ending in .qpf go through Encryptions.Decrypt on load and Encryptions.Encrypt
' on save, while other files are read and written as plain text.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports Microsoft
Imports Microsoft.Win32
Imports INIControl.INIControl

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any edit marks the document modified and refreshes the word count in the status label. When
    ''' the token [COMPUTERNAME] appears, the whole text is replaced with the machine name
    ''' substituted. That assignment raises TextChanged once more, and the second pass finds no
    ''' token and stops.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            Modified = True
            ReturnWords(ToolStripStatusLabel1, TextBox1.Text)
            If TextBox1.Text.Contains("[COMPUTERNAME]".ToUpper) Then
                TextBox1.Text = TextBox1.Text.Replace("[COMPUTERNAME]".ToUpper, My.Computer.Name)
            End If
        Catch ex As Exception
            ' Every handler here reports errors the same way: SelectINI must run before ReadINI so
            ' the title comes from the configured language file, otherwise a fixed title is used.
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, vbOKOnly + vbExclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub
    ''' <summary>
    ''' The label text and the returned value both come from CountWords applied to TextBox1.Text, so
    ''' the result is the number of non-whitespace runs currently in the editor.
    ''' </summary>
    Public Function ReturnWords(ByVal obj As ToolStripStatusLabel, ByVal checkText As String) As Integer
        Dim myString As String = checkText
        Dim arString() As Char

        ' A leading space is added so a word at the very start also counts as a space-to-non-space
        ' transition. For example, "a b" becomes " a b", which has transitions at i=0 and i=2,
        ' giving 2.
        myString = " " & myString
        arString = myString.ToCharArray

        Dim wordCount As Integer = 0
        Dim i As Integer

        ' The loop stops at length minus 2 so that arString(i + 1) stays inside the array.
        For i = 0 To Len(myString) - 2
            If arString(i) = " " And arString(i + 1) <> " " Then
                wordCount = wordCount + 1
            End If
        Next

        Dim counts As Integer

        ' Because CountWords splits on any whitespace, tabs and line breaks also separate words.
        counts = CountWords(TextBox1.Text)
        If My.Settings.UseLanguageFile Then
            obj.Text = counts.ToString
        Else
            obj.Text = counts.ToString
        End If

        Return counts
    End Function

    ''' <summary>
    ''' The language file is loaded first, then the saved colours and font are applied, and only
    ''' then is the command line inspected. A failed language load is reported, but startup
    ''' continues.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            LoadLanguage.LoadLanguageFile("")
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, vbOKOnly + vbExclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try

        TextBox1.BackColor = My.Settings.TextBackcolor
        TextBox1.Font = My.Settings.Font
        TextBox1.ForeColor = My.Settings.FontColor
        WordWrapMenu.Checked = True

        Dim arg As String
        Dim unquotedArg As String

        ' Command() returns the whole argument string after the program path. Quotes are stripped
        ' so that a quoted path containing spaces can be used as one path. For example, "C:\My
        ' Docs\a.txt" in quotes becomes C:\My Docs\a.txt.
        arg = Command()

        unquotedArg = Replace(arg, """", "")

        If Not unquotedArg = "" Then


            ' The literal argument StartScreen opens no file, so only the caret reset, word wrap
            ' and word count at the end of this method run.
            If unquotedArg = "StartScreen" Then

            Else
                Try
                    Dim extension As String
                    extension = System.IO.Path.GetExtension(unquotedArg)

                    ' The extension is lower-cased, so .QPF and .Qpf are also treated as encrypted
                    ' documents.
                    If extension.ToLower = ".qpf" Then
                        ' open encrypted document
                        If My.Computer.FileSystem.FileExists(unquotedArg) Then

                            ' The path is recorded and the new/open/close flags are cleared, so a
                            ' later Save writes straight back to this file through the .qpf branch
                            ' of SaveMenu_Click.
                            Doclocation = unquotedArg
                            Docname = Path.GetFileName(unquotedArg)
                            Opendoc = False
                            Newdoc = False
                            Closingform = False

                            ' The reader is created with byte-order-mark detection on, so the
                            ' encoding of the stored ciphertext follows any BOM in the file.
                            Dim sr As New StreamReader(unquotedArg, True)
                            Dim readfile As String
                            ' Read the file
                            readfile = sr.ReadToEnd
                            sr.Close()
                            Dim decrypted1 As String = Encryptions.Decrypt(readfile, "YOUR_ENCRYPTION_KEY")
                            ' show the document info
                            TextBox1.Text = decrypted1
                            Me.Text = String.Format("QuickPad - {0}", Path.GetFileNameWithoutExtension(unquotedArg))
                            ' Modified is cleared only after the text has been assigned, because
                            ' the assignment raises TextChanged, which sets Modified to True.
                            Modified = False

                            TextBox1.SelectionLength = 0
                            TextBox1.SelectionStart = 0
                        Else
                            MsgBox("The file you have specified could not be opened, check that it still exists or has not been removed.", vbExclamation + vbOKOnly, "Error!")
                        End If
                    ElseIf extension = "." Then
                        If My.Computer.FileSystem.FileExists(unquotedArg) Then
                            Doclocation = unquotedArg
                            Docname = Path.GetFileName(unquotedArg)
                            Opendoc = False
                            Newdoc = False
                            Closingform = False
                            Dim sr As New StreamReader(unquotedArg, True)
                            sr.ReadToEnd()
                            sr.Close()
                            ' EnterPassword is shown modally before Modified is cleared. Anything
                            ' it places in the editor while open therefore ends up counted as
                            ' unmodified.
                            EnterPassword.ShowDialog()
                            Me.Text = String.Format("QuickPad - {0}", Path.GetFileNameWithoutExtension(unquotedArg))
                            Modified = False

                            TextBox1.SelectionLength = 0
                            TextBox1.SelectionStart = 0

                        Else
                            MsgBox("The file you have specified could not be opened, check that it still exists or has not been removed.", vbExclamation + vbOKOnly, "Error!")
                        End If
                    Else

                        If My.Computer.FileSystem.FileExists(unquotedArg) Then
                            Doclocation = unquotedArg
                            Docname = Path.GetFileName(unquotedArg)
                            Me.Text = String.Format("QuickPad - {0}", Path.GetFileNameWithoutExtension(unquotedArg))
                            Opendoc = False
                            Newdoc = False
                            Closingform = False
                            ' Plain files from the command line are read with the system ANSI code
                            ' page. This constructor still lets a byte-order mark in the file
                            ' override that encoding.
                            Dim reader1 As New StreamReader(unquotedArg, System.Text.Encoding.Default)
                            Dim files As String
                            files = reader1.ReadToEnd
                            reader1.Close()

                            TextBox1.Text = files
                            ' The word count is refreshed here, and Modified is then reset after
                            ' the TextChanged caused by loading.
                            ReturnWords(ToolStripStatusLabel1, TextBox1.Text)
                            TextBox1.SelectionLength = 0
                            TextBox1.SelectionStart = 0
                            Modified = False
                        Else
                            MsgBox("The file you have specified could not be opened, check that it still exists or has not been removed.", vbExclamation + vbOKOnly, "Error!")
                        End If

                    End If
                Catch ex As Exception
                    ErrorMessage(ex)
                End Try


            End If
        Else
            ' With no argument, the editor starts untitled, and the title suffix is read from the
            ' UntitledString entry when a language file is in use.
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                ' Form Title
                Me.Text = String.Format("QuickPad - {0}", ReadINI("Messages", "UntitledString", "", 1024))
            Else
                Me.Text = String.Format("QuickPad - Untitled")
            End If

            ' An empty Doclocation is what later makes SaveMenu_Click take the Save As route
            ' instead of overwriting a file.
            Doclocation = ""
            Docname = ""
            Opendoc = False
            Newdoc = False
            Closingform = False
            Modified = False
            TextBox1.SelectionLength = 0
        End If
        ' These steps run on every startup route, including StartScreen and failed opens.
        TextBox1.SelectionLength = 0
        TextBox1.SelectionStart = 0
        TextBox1.WordWrap = True
        ReturnWords(ToolStripStatusLabel1, TextBox1.Text)

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' The first close attempt is always cancelled. Modified text goes to AskToSaveChanges
            ' with Closingform set; unmodified text sets Allowclose and calls Close again.
            If Allowclose = False Then
                ' Cancelling first keeps the window open until the unsaved-changes question is
                ' settled.
                e.Cancel = True

                If Modified = True Then
                    If Not Doclocation = "" Then
                        ' AskToSaveChanges learns it was reached from a close request through
                        ' these flags. Clearing Newdoc and Opendoc keeps the save handlers on
                        ' their plain path-recording branch.
                        Closingform = True
                        Newdoc = False
                        Opendoc = False
                        AskToSaveChanges()
                    Else
                        Closingform = True
                        Newdoc = False
                        Opendoc = False
                        AskToSaveChanges()
                    End If
                Else
                    Allowclose = True
                    ' Calling Close from inside FormClosing raises this event again. With
                    ' Allowclose now True, the second pass takes the accepting branch.
                    Close()
                End If
            Else

                ' The close is accepted, and the End statement that follows stops the whole
                ' program at once, not just this form.
                e.Cancel = False
                End
            End If
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, vbOKOnly + vbExclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub SaveMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveMenu.Click
        Try

            ' Clearing the flags means a Save As dialog opened from here ends in the branch of
            ' SaveFileDialog1_FileOk that records the new path and title.
            Newdoc = False
            Opendoc = False
            Closingform = False
            ' The LastEncoding setting string is mapped to an encoding. An unrecognised value
            ' keeps the system ANSI default, so "UTF-8" gives UTF8 and "ANSI" or anything else
            ' gives Default.
            Dim usedEncoding As System.Text.Encoding = System.Text.Encoding.Default
            If My.Settings.LastEncoding = "ANSI" Then
                usedEncoding = System.Text.Encoding.Default
            ElseIf My.Settings.LastEncoding = "Unicode" Then
                usedEncoding = System.Text.Encoding.Unicode
            ElseIf My.Settings.LastEncoding = "Unicode big endian" Then
                usedEncoding = System.Text.Encoding.BigEndianUnicode
            ElseIf My.Settings.LastEncoding = "UTF-8" Then
                usedEncoding = System.Text.Encoding.UTF8
            End If
            ' Encrypted documents are always written with the system ANSI encoding, whatever
            ' LastEncoding says, and the text goes through Encryptions.Encrypt first.
            If Doclocation.ToLower.EndsWith(".qpf") Then
                Dim sw As New System.IO.StreamWriter(Doclocation, False, System.Text.Encoding.Default)
                sw.Write(Encryptions.Encrypt(TextBox1.Text, "YOUR_ENCRYPTION_KEY"))
                sw.Close()
                Modified = False
            ElseIf Doclocation = "" Then
                If My.Settings.UseLanguageFile Then
                    SelectINI(My.Settings.LanguageFileLocation)
                    SaveFileDialog1.Title = ReadINI("Messages", "SaveAs", "", 1024)
                Else
                    SaveFileDialog1.Title = String.Format("Save As...")
                End If
                ' When DoNotShowEncoding is set, the mapped encoding is stored in the Encoding
                ' field, which SaveFileDialog1_FileOk writes with. Otherwise the ChooseEncoding
                ' form is shown instead of the save dialog.
                If CBool(My.Settings.DoNotShowEncoding) Then
                    Encoding = usedEncoding
                    SaveFileDialog1.ShowDialog(Me)
                Else
                    ChooseEncoding.ShowDialog(Me)
                End If
            Else
                ' An existing plain file is rewritten in the encoding last chosen.
                Dim sw As New System.IO.StreamWriter(Doclocation, False, usedEncoding)
                sw.Write(TextBox1.Text)
                sw.Close()
                Modified = False
            End If

        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, vbOKOnly + vbExclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' After the user confirms a file name, the text is written with the Encoding field, and the
    ''' flags decide what follows. Newdoc resets the editor to an empty untitled document. Opendoc
    ''' does the same and then shows the open dialog. Any other case keeps the text and adopts the
    ''' chosen path as the current document.
    ''' </summary>
    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        ' Save document
        Try

            If Newdoc = True Then
                Dim sw As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, Encoding)
                sw.Write(TextBox1.Text)
                sw.Close()
                If My.Settings.UseLanguageFile Then
                    SelectINI(My.Settings.LanguageFileLocation)
                    Me.Text = String.Format("QuickPad - {0}", ReadINI("Messages", "UntitledString", "", 1024))
                Else
                    Me.Text = String.Format("QuickPad - Untitled")
                End If
                Modified = False
                Docname = ""
                Doclocation = ""
                TextBox1.Text = ""
            ElseIf Opendoc = True Then
                Dim sw As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, Encoding)
                sw.Write(TextBox1.Text)
                sw.Close()
                If My.Settings.UseLanguageFile Then
                    SelectINI(My.Settings.LanguageFileLocation)
                    Me.Text = String.Format("QuickPad - {0}", ReadINI("Messages", "UntitledString", "", 1024))
                Else
                    Me.Text = String.Format("QuickPad - Untitled")
                End If
                Modified = False
                Docname = ""
                Doclocation = ""
                TextBox1.Text = ""
                ' This continues an open request that was interrupted by the unsaved-changes
                ' question, and its FileOk handler loads the chosen file.
                OpenFileDialog1.ShowDialog(Me)
            Else
                Dim sw As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, Encoding)
                sw.Write(TextBox1.Text)
                sw.Close()
                Me.Text = String.Format("QuickPad - {0}", Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName))
                Modified = False
                ' Docname is stored without its extension here, while the load routes keep the
                ' extension. The timer hands Docname to the print job as its name.
                Docname = System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
                Doclocation = SaveFileDialog1.FileName
            End If
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, vbOKOnly + vbExclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same three-way logic as SaveFileDialog1_FileOk for a path given by the caller,
    ''' writing with the form's Encoding field and then resetting, reopening or adopting the path
    ''' according to Newdoc and Opendoc.
    ''' </summary>
    Public Sub SaveDocument(ByVal filename As String, ByVal encodingType As System.Text.Encoding)
        ' Save document
        Try

            If Newdoc = True Then
                Dim sw As New System.IO.StreamWriter(filename, False, Encoding)
                sw.Write(TextBox1.Text)
                sw.Close()
                If My.Settings.UseLanguageFile Then
                    SelectINI(My.Settings.LanguageFileLocation)
                    Me.Text = String.Format("QuickPad - {0}", ReadINI("Messages", "UntitledString", "", 1024))
                Else
                    Me.Text = String.Format("QuickPad - Untitled")
                End If
                Modified = False
                Docname = ""
                Doclocation = ""
                TextBox1.Text = ""
            ElseIf Opendoc = True Then
                Dim sw As New System.IO.StreamWriter(filename, False, Encoding)
                sw.Write(TextBox1.Text)
                sw.Close()
                If My.Settings.UseLanguageFile Then
                    SelectINI(My.Settings.LanguageFileLocation)
                    Me.Text = String.Format("QuickPad - {0}", ReadINI("Messages", "UntitledString", "", 1024))
                Else
                    Me.Text = String.Format("QuickPad - Untitled")
                End If
                Modified = False
                Docname = ""
                Doclocation = ""
                TextBox1.Text = ""
                OpenFileDialog1.ShowDialog(Me)
            Else
                Dim sw As New System.IO.StreamWriter(filename, False, Encoding)
                sw.Write(TextBox1.Text)
                sw.Close()
                Me.Text = String.Format("QuickPad - {0}", Path.GetFileNameWithoutExtension(filename))
                Modified = False
                Docname = System.IO.Path.GetFileNameWithoutExtension(filename)
                Doclocation = filename
            End If
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, vbOKOnly + vbExclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Each maximal run of non-whitespace characters is one match. For example, "  hello   world"
    ''' plus a newline gives 2, and an empty string gives 0.
    ''' </summary>
    Function CountWords(ByVal value As String) As Integer
        ' Count all matches of a regular expression.
        Dim collection As MatchCollection = Regex.Matches(value, "\S+")
        Return collection.Count
    End Function

    Private Sub WordWrapMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WordWrapMenu.Click
        Try


            ' The menu check mark and TextBox1.WordWrap are flipped together so they stay equal.
            ' Form1_Load starts both as True.
            If WordWrapMenu.Checked Then
                WordWrapMenu.Checked = False
                TextBox1.WordWrap = False
                TextBox1.Refresh()

            Else
                WordWrapMenu.Checked = True
                TextBox1.WordWrap = True
                TextBox1.Refresh()
            End If
            TextBox1.BringToFront()
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, vbOKOnly + vbExclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Try
            ' The extension test is case-insensitive. Encrypted files are decrypted before
            ' display, and other files are shown as read.
            If System.IO.Path.GetExtension(OpenFileDialog1.FileName).ToLower = ".qpf" Then
                Doclocation = OpenFileDialog1.FileName
                Docname = Path.GetFileName(OpenFileDialog1.FileName)
                Me.Text = String.Format("QuickPad - {0}", Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName))
                Opendoc = False
                Newdoc = False
                Closingform = False
                ' This reader detects a byte-order mark and otherwise decodes as UTF-8, unlike the
                ' command-line route, which defaults to the system ANSI code page.
                Dim sr As New StreamReader(OpenFileDialog1.FileName, True)
                Dim readfile As String
                ' Read the file
                readfile = sr.ReadToEnd
                sr.Close()
                Dim decrypted1 As String = Encryptions.Decrypt(readfile, "YOUR_ENCRYPTION_KEY")
                ' show the document info
                TextBox1.Text = decrypted1
                TextBox1.SelectedText = ""
                ReturnWords(ToolStripStatusLabel1, TextBox1.Text)

            Else
                Doclocation = OpenFileDialog1.FileName
                Docname = Path.GetFileName(OpenFileDialog1.FileName)
                Me.Text = String.Format("QuickPad - {0}", Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName))
                Opendoc = False
                Newdoc = False
                Closingform = False
                Dim sr As New StreamReader(OpenFileDialog1.FileName, True)
                ' Read the file
                TextBox1.Text = sr.ReadToEnd
                sr.Close()
                ReturnWords(ToolStripStatusLabel1, TextBox1.Text)
            End If
            ' Placed after both branches, this undoes the Modified flag set by the TextChanged
            ' that loading the text raised.
            Modified = False
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, vbOKOnly + vbExclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub OpenMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenMenu.Click
        OpenDocument()
    End Sub
    ''' <summary>
    ''' Used by the Open menu. With unsaved changes, Opendoc is set before AskToSaveChanges so that
    ''' the save handlers show the open dialog after writing. Without changes, the dialog is shown
    ''' directly with a title from the language file or a fixed one.
    ''' </summary>
    Public Sub OpenDocument()
        Try
            If Modified = True Then
                Closingform = False
                Newdoc = False
                Opendoc = True
                If My.Settings.UseLanguageFile Then
                    AskToSaveChanges()
                Else
                    AskToSaveChanges()
                End If
            Else
                If My.Settings.UseLanguageFile Then
                    SelectINI(My.Settings.LanguageFileLocation)
                    OpenFileDialog1.Title = ReadINI("Messages", "Open", "", 1024)
                Else
                    OpenFileDialog1.Title = String.Format("Open...")
                End If
                OpenFileDialog1.ShowDialog(Me)
            End If
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, vbOKOnly + vbExclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Menu states are refreshed by polling on every tick rather than by events. The first block
    ''' ignores any error so that the indicator update never stops the menu refresh below.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick


        Try
            ' Show the modified indicator
            Modifiedtext.Visible = Modified

        Catch ex As Exception

        End Try

        ' Cut, Copy and Delete need a selection, Select All and Find need some text, Paste needs
        ' text on the clipboard, and Undo follows CanUndo.
        Try
            ' Cut Item
            CutItem.Enabled = Not String.IsNullOrEmpty(TextBox1.SelectedText)

            ' Copy Item
            CopyItem.Enabled = Not String.IsNullOrEmpty(TextBox1.SelectedText)

            ' Find Menu
            FindMenu.Enabled = Not String.IsNullOrEmpty(TextBox1.Text)
            ' Paste Item
            PasteItem.Enabled = Not String.IsNullOrEmpty(My.Computer.Clipboard.GetText)

            ' Enable/disable Cut/Paste/etc. menu items
            DeleteMenu.Enabled = Not String.IsNullOrEmpty(TextBox1.SelectedText)
            UndoMenu.Enabled = TextBox1.CanUndo
            UndoItem.Enabled = TextBox1.CanUndo
            CutMenu.Enabled = Not String.IsNullOrEmpty(TextBox1.SelectedText)
            CopyMenu.Enabled = Not String.IsNullOrEmpty(TextBox1.SelectedText)

            ' Select all menu item
            SelectAllMenu.Enabled = Not String.IsNullOrEmpty(TextBox1.Text)

            ' Find Menu
            FindMenu.Enabled = Not String.IsNullOrEmpty(TextBox1.Text)

            ' Paste item
            PasteMenu.Enabled = Not String.IsNullOrEmpty(My.Computer.Clipboard.GetText)

            ' The print job name follows the current document and falls back to the localized or
            ' fixed untitled text.
            If Not String.IsNullOrEmpty(Docname) Then
                PrintDocument1.DocumentName = Docname
            Else
                If My.Settings.UseLanguageFile Then
                    SelectINI(My.Settings.LanguageFileLocation)
                    PrintDocument1.DocumentName = ReadINI("Messages", "UntitledString", "", 1024)
                Else
                    PrintDocument1.DocumentName = "Untitled"
                End If
            End If

        Catch ex As System.Runtime.InteropServices.ExternalException
            ' Another program holds the clipboard open; the next tick reads it again.
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, vbOKOnly + vbExclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub FontMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontMenu.Click
        Try

            ' The dialog is seeded with the saved font and its result is not checked, so
            ' cancelling leaves FontDialog1.Font unchanged and the same font is applied and stored
            ' again.
            FontDialog1.Font = My.Settings.Font
            FontDialog1.ShowDialog(Me)
            TextBox1.Font = FontDialog1.Font
            My.Settings.Font = FontDialog1.Font
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, vbOKOnly + vbExclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub PasteMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteMenu.Click
        Try
            ' Paste replaces the current selection with the clipboard text. The timer enables this
            ' menu item only while the clipboard holds text.
            TextBox1.Paste()
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, vbOKOnly + vbExclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

End Class
