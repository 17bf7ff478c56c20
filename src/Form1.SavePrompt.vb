' Handles the unsaved-changes prompt and the commands around saving for the main editor form.
' AskToSaveChanges shows SaveChangesDialog and, on Yes, either writes TextBox1 to Doclocation
' (encrypting .qpf files) or starts a Save As. It then carries on with whichever pending action
' the Closingform, Newdoc and Opendoc flags record: closing the form, resetting to an untitled
' document, or showing the open dialog. The Save As paths map the LastEncoding setting to an
' Encoding, then show SaveFileDialog1 directly or go through ChooseEncoding, depending on
' DoNotShowEncoding. GetStringBetween extracts text between two markers, and the remaining
' handlers launch processes, show dialogs or forward clipboard commands, reporting exceptions in a
' message box or through ErrorMessage.
Imports System.IO
Imports System.IO.Path
Imports System.Text
Imports System.Windows.Forms.Form
Imports LukeSw.Windows.Forms
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Callers set Closingform, Newdoc or Opendoc before calling, so that after the user answers
    ''' the method can finish the action that caused the prompt. Those flags are tested in that
    ''' order, so Closingform wins if more than one is set, and when none is set Yes only saves and
    ''' No does nothing further. The two halves of the outer If hold largely the same Yes, No and
    ''' Cancel handling. They differ in the encoding used for existing encrypted files and in
    ''' whether the open dialog gets a title.
    ''' </summary>
    Public Sub AskToSaveChanges()
        Try
            ' The window's always-on-top state is saved on entry so it can be written back after
            ' the prompt, where the StayAboveAll check mark is also synced to it.
            _wasTopMost = TopMost
            If My.MySettings.Default.UseLanguageFile = True Then
                SaveChangesDialog.MainInstruction = INIControl.INIControl.ReadINI("", "", "", 1024)
                ' Making this form the dialog's owner ties the prompt to the editor window while
                ' it is shown.
                SaveChangesDialog.Owner = Me
                ' Turned off only for the duration of the prompt and put back from _wasTopMost
                ' afterwards.
                Me.TopMost = False
                ' Show blocks until the user answers. Yes, No and Cancel are each handled below,
                ' and any other result falls through with no action.
                Select Case SaveChangesDialog.Show
                    ' Yes writes the document first, and then continues to the pending action only
                    ' if the write cleared Modified.
                    Case LukeSw.Windows.Forms.VDialogResult.Yes
                        Try
                            ' Maps the LastEncoding setting text to an Encoding, and any value
                            ' other than the four names tested keeps the system ANSI default. For
                            ' example, "Unicode big endian" gives BigEndianUnicode, which
                            ' StreamWriter writes as UTF-16 with the high byte of each unit first.
                            Dim lastEncoding As System.Text.Encoding = System.Text.Encoding.Default
                            If My.MySettings.Default.LastEncoding = "ANSI" Then
                                lastEncoding = System.Text.Encoding.Default
                            ElseIf My.MySettings.Default.LastEncoding = "Unicode" Then
                                lastEncoding = System.Text.Encoding.Unicode
                            ElseIf My.MySettings.Default.LastEncoding = "Unicode big endian" Then
                                lastEncoding = System.Text.Encoding.BigEndianUnicode
                            ElseIf My.MySettings.Default.LastEncoding = "UTF-8" Then
                                lastEncoding = System.Text.Encoding.UTF8
                            End If
                            'Save
                            If Doclocation = "" Then
                                ' An empty Doclocation means the document has no file yet, so a
                                ' Save As is started instead of a direct write. With
                                ' DoNotShowEncoding set, the remembered encoding goes into the
                                ' form's Encoding field and the file dialog opens at once;
                                ' otherwise ChooseEncoding is shown. The dialog result is not
                                ' checked here, and whether a save happened is read from Modified
                                ' afterwards.
                                If My.MySettings.Default.DoNotShowEncoding = True Then
                                    Encoding = lastEncoding
                                    ' The title of the Save As dialog comes from the Messages
                                    ' section of the selected language file. SelectINI is called
                                    ' before each ReadINI so the read uses the configured file.
                                    If My.MySettings.Default.UseLanguageFile = True Then
                                        INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                        SaveFileDialog1.Title = INIControl.INIControl.ReadINI("Messages", "SaveAs", "", 1024)
                                    Else
                                        SaveFileDialog1.Title = String.Format("Save As...")
                                    End If
                                    SaveFileDialog1.ShowDialog(Me)
                                Else
                                    ChooseEncoding.ShowDialog(Me)
                                End If
                            Else
                                ' ToLower makes the extension test case-insensitive, so a name
                                ' ending in .QPF is also treated as encrypted. Any other extension
                                ' is written as plain text.
                                If System.IO.Path.GetExtension(Doclocation).ToLower = ".qpf" Then
                                    ' The file is overwritten (append False), and this path always
                                    ' writes with the system ANSI encoding. The LastEncoding value
                                    ' held in lastEncoding is not applied here.
                                    Dim SR As New StreamWriter(Doclocation, False, System.Text.Encoding.Default)
                                    ' What reaches disk is the string returned by
                                    ' Encryptions.Encrypt, not the raw contents of the text box.
                                    SR.Write(Encryptions.Encrypt(TextBox1.Text, "YOUR_ENCRYPTION_KEY"))
                                    SR.Close() 'Close the StreamWriter
                                    ' If the constructor or Write throws, this line is skipped.
                                    ' The document stays marked modified and control jumps to the
                                    ' Catch below.
                                    Modified = False
                                Else
                                    ' Plain files use lastEncoding, and False as the second
                                    ' argument replaces any existing content instead of appending
                                    ' to it.
                                    Dim SR As New StreamWriter(Doclocation, False, lastEncoding)
                                    SR.Write(TextBox1.Text)
                                    SR.Close() 'Close the StreamWriter
                                    Modified = False
                                End If
                            End If
                            ' A cancelled Save As leaves the document modified and goes no further.
                            If Modified Then Exit Try
                            'Save
                            If Closingform = True Then 'User wants to close!
                                Modified = False
                                Me.Close()
                            ElseIf Newdoc = True Then 'User is still trying to save a new document!
                                ' Resets the form to a blank untitled document. Location, name and
                                ' title are cleared, Newdoc stays True and the other two flags are
                                ' dropped, so a later prompt does not repeat the close or open.
                                Doclocation = ""
                                Docname = ""
                                If My.MySettings.Default.UseLanguageFile = True Then
                                    INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                    Me.Text = String.Format("QuickPad - {0}", INIControl.INIControl.ReadINI("Messages", "UntitledString", "", 1024))
                                Else
                                    Me.Text = String.Format("QuickPad - Untitled")
                                End If
                                Opendoc = False
                                Newdoc = True
                                Closingform = False
                                TextBox1.Text = ""
                                SaveFileDialog1.FileName = ""
                                ' Modified is cleared last, after the text box is emptied, so the
                                ' blank document ends up unmodified even if emptying the text
                                ' counted as an edit.
                                Modified = False
                            ElseIf Opendoc = True Then
                                If My.MySettings.Default.UseLanguageFile = True Then
                                    INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                    ' Only the pending open remains, and its dialog gets a
                                    ' localized title before it is shown.
                                    OpenFileDialog1.Title = INIControl.INIControl.ReadINI("Messages", "Open", "", 1024)
                                Else
                                    OpenFileDialog1.Title = String.Format("Open...")
                                End If
                                OpenFileDialog1.ShowDialog(Me)
                            End If
                        Catch ex As Exception
                            ' Errors from writing or from the follow-up action land here and are
                            ' shown with the language file's error title, or "ERROR!" without one.
                            ' Because the exception goes no further, the TopMost restore after the
                            ' Select still runs.
                            If My.MySettings.Default.UseLanguageFile = True Then
                                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
                            Else
                                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
                            End If
                        End Try
                    ' No discards the edits without writing anything and goes straight to the
                    ' pending action.
                    Case LukeSw.Windows.Forms.VDialogResult.No
                        If Closingform = True Then 'User wants to close!
                            Modified = False
                            Me.Close()
                        ElseIf Newdoc = True Then 'User is still trying to save a new document!
                            Doclocation = ""
                            Docname = ""
                            If My.MySettings.Default.UseLanguageFile = True Then
                                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                Me.Text = String.Format("QuickPad - {0}", INIControl.INIControl.ReadINI("Messages", "UntitledString", "", 1024))
                            Else
                                Me.Text = String.Format("QuickPad - Untitled")
                            End If
                            Opendoc = False
                            Newdoc = True
                            Closingform = False
                            TextBox1.Text = ""
                            SaveFileDialog1.FileName = ""
                            Modified = False
                        ElseIf Opendoc = True Then
                            ' For a pending open, the current text is dropped and the form is put
                            ' into the untitled state before the open dialog appears, so the
                            ' editor is already blank while that dialog is up.
                            TextBox1.Text = ""
                            Modified = False
                            If My.MySettings.Default.UseLanguageFile = True Then
                                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                Me.Text = String.Format("QuickPad - {0}", INIControl.INIControl.ReadINI("Messages", "UntitledString", "", 1024))
                            Else
                                Me.Text = String.Format("QuickPad - Untitled")
                            End If
                            Doclocation = ""
                            Docname = ""
                            If My.MySettings.Default.UseLanguageFile = True Then
                                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                OpenFileDialog1.Title = INIControl.INIControl.ReadINI("Messages", "Open", "", 1024)
                            Else
                                OpenFileDialog1.Title = String.Format("Open...")
                            End If
                            OpenFileDialog1.ShowDialog(Me)
                        End If
                    Case LukeSw.Windows.Forms.VDialogResult.Cancel
                        ' Cancel changes no document state or text. It only sets Allowclose to
                        ' False, the one place in this method where that flag is changed.
                        Allowclose = False
                End Select
            Else
                'Here, we will use English (United Kingdom) (Default language)
                Select Case SaveChangesDialog.Show
                    Case LukeSw.Windows.Forms.VDialogResult.Yes
                        Try
                            Dim lastEncoding As System.Text.Encoding = System.Text.Encoding.Default
                            If My.MySettings.Default.LastEncoding = "ANSI" Then
                                lastEncoding = System.Text.Encoding.Default
                            ElseIf My.MySettings.Default.LastEncoding = "Unicode" Then
                                lastEncoding = System.Text.Encoding.Unicode
                            ElseIf My.MySettings.Default.LastEncoding = "Unicode big endian" Then
                                lastEncoding = System.Text.Encoding.BigEndianUnicode
                            ElseIf My.MySettings.Default.LastEncoding = "UTF-8" Then
                                lastEncoding = System.Text.Encoding.UTF8
                            End If
                            ' Unlike the language-file branch, the form's Encoding field is set
                            ' from lastEncoding before every save here, not only before a Save As.
                            Encoding = lastEncoding
                            If Doclocation = "" Then
                                'Lists the encoding list.
                                If My.MySettings.Default.DoNotShowEncoding = True Then
                                    Encoding = lastEncoding
                                    If My.MySettings.Default.UseLanguageFile = True Then
                                        INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                        SaveFileDialog1.Title = INIControl.INIControl.ReadINI("Messages", "SaveAs", "", 1024)
                                    Else
                                        SaveFileDialog1.Title = String.Format("Save As...")
                                    End If
                                    SaveFileDialog1.ShowDialog(Me)
                                Else
                                    ChooseEncoding.ShowDialog(Me)
                                End If
                            Else
                                ' For a file that already has a location, an encrypted file is written
                                ' with lastEncoding only when DoNotShowEncoding is True, and otherwise
                                ' with the system ANSI encoding, as in the language-file branch.
                                If My.MySettings.Default.DoNotShowEncoding = True Then
                                    ' The extension test and the two writers match the other
                                    ' branch, except for which encoding an encrypted file gets.
                                    If System.IO.Path.GetExtension(Doclocation).ToLower = ".qpf" Then
                                        'Encrypt the data before saving
                                        Dim SR As New StreamWriter(Doclocation, False, lastEncoding)
                                        SR.Write(Encryptions.Encrypt(TextBox1.Text, "YOUR_ENCRYPTION_KEY"))
                                        SR.Close() 'Close the StreamWriter
                                        Modified = False
                                    Else
                                        Dim SR As New StreamWriter(Doclocation, False, lastEncoding)
                                        SR.Write(TextBox1.Text)
                                        SR.Close() 'Close the StreamWriter
                                        Modified = False
                                    End If
                                Else
                                    If System.IO.Path.GetExtension(Doclocation).ToLower = ".qpf" Then
                                        Dim SR As New StreamWriter(Doclocation, False, System.Text.Encoding.Default)
                                        SR.Write(Encryptions.Encrypt(TextBox1.Text, "YOUR_ENCRYPTION_KEY"))
                                        SR.Close() 'Close the StreamWriter
                                        Modified = False
                                    Else
                                        Dim SR As New StreamWriter(Doclocation, False, lastEncoding)
                                        SR.Write(TextBox1.Text)
                                        SR.Close() 'Close the StreamWriter
                                        Modified = False
                                    End If
                                End If
                            End If
                            ' A cancelled Save As leaves the document modified and goes no further.
                            If Modified Then Exit Try
                            ' The follow-up order is the same as in the language-file branch:
                            ' close first, then new document, then open.
                            If Closingform = True Then 'User wants to close!
                                Modified = False
                                Me.Close()
                            ElseIf Newdoc = True Then 'User is still trying to save a new document!
                                Doclocation = ""
                                Docname = ""
                                If My.MySettings.Default.UseLanguageFile = True Then
                                    INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                    Me.Text = String.Format("QuickPad - {0}", INIControl.INIControl.ReadINI("Messages", "UntitledString", "", 1024))
                                Else
                                    Me.Text = String.Format("QuickPad - Untitled")
                                End If
                                Opendoc = False
                                Newdoc = True
                                Closingform = False
                                TextBox1.Text = ""
                                SaveFileDialog1.FileName = ""
                                Modified = False
                            ElseIf Opendoc = True Then
                                ' The open dialog is shown with whatever title it last had,
                                ' because this branch does not set one.
                                OpenFileDialog1.ShowDialog(Me)
                            End If
                        Catch ex As Exception
                            If My.MySettings.Default.UseLanguageFile = True Then
                                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
                            Else
                                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
                            End If
                        End Try
                    Case LukeSw.Windows.Forms.VDialogResult.No
                        ' Choosing No to close clears Modified before Close is called, so the
                        ' closing form no longer sees unsaved changes.
                        If Closingform = True Then 'User wants to close!
                            Modified = False
                            Me.Close()
                        ElseIf Newdoc = True Then 'User is still trying to save a new document!
                            Doclocation = ""
                            Docname = ""
                            If My.MySettings.Default.UseLanguageFile = True Then
                                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                Me.Text = String.Format("QuickPad - {0}", INIControl.INIControl.ReadINI("Messages", "UntitledString", "", 1024))
                            Else
                                Me.Text = String.Format("QuickPad - Untitled")
                            End If
                            Opendoc = False
                            Newdoc = True
                            Closingform = False
                            TextBox1.Text = ""
                            SaveFileDialog1.FileName = ""
                            Modified = False
                        ElseIf Opendoc = True Then
                            ' The open path first empties the text, then marks it unmodified,
                            ' retitles the window and clears the location, and only then shows the
                            ' dialog.
                            TextBox1.Text = ""
                            Modified = False
                            If My.MySettings.Default.UseLanguageFile = True Then
                                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                Me.Text = String.Format("QuickPad - {0}", INIControl.INIControl.ReadINI("Messages", "UntitledString", "", 1024))
                            Else
                                Me.Text = String.Format("QuickPad - Untitled")
                            End If
                            Doclocation = ""
                            Docname = ""
                            If My.MySettings.Default.UseLanguageFile = True Then
                                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                                OpenFileDialog1.Title = INIControl.INIControl.ReadINI("Messages", "Open", "", 1024)
                            Else
                                OpenFileDialog1.Title = String.Format("Open...")
                            End If
                            OpenFileDialog1.ShowDialog(Me)
                        End If
                    Case LukeSw.Windows.Forms.VDialogResult.Cancel
                        ' Cancel behaves as in the other branch and leaves the text and flags
                        ' untouched.
                        Allowclose = False
                End Select
                'End of language translation section
            End If
            '-----------------------------
            Me.TopMost = _wasTopMost
            ' Restores the always-on-top state saved on entry and syncs the menu check mark to it.
            ' This runs after every answer, including Cancel and errors caught inside the Yes
            ' branch.
            StayAboveAll.Checked = TopMost
        Catch ex As Exception
            ' Exceptions thrown outside the inner Try, for example by the prompt itself or by the
            ' language-file reads, are reported here.
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Save As from the menu uses the same encoding mapping as the prompt and sets the dialog
    ''' title. It then either shows SaveFileDialog1 with Encoding already set from LastEncoding, or
    ''' shows ChooseEncoding instead. Nothing is written to disk in this method.
    ''' </summary>
    Private Sub SaveAsMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsMenu.Click
        Try
            Dim lastEncoding As System.Text.Encoding = System.Text.Encoding.Default
            If My.MySettings.Default.LastEncoding = "ANSI" Then
                lastEncoding = System.Text.Encoding.Default
            ElseIf My.MySettings.Default.LastEncoding = "Unicode" Then
                lastEncoding = System.Text.Encoding.Unicode
            ElseIf My.MySettings.Default.LastEncoding = "Unicode big endian" Then
                lastEncoding = System.Text.Encoding.BigEndianUnicode
            ElseIf My.MySettings.Default.LastEncoding = "UTF-8" Then
                lastEncoding = System.Text.Encoding.UTF8
            End If
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                SaveFileDialog1.Title = INIControl.INIControl.ReadINI("Messages", "SaveAs", "", 1024)
            Else
                SaveFileDialog1.Title = String.Format("Save As...")
            End If
            ' With DoNotShowEncoding off, the Encoding field is left unchanged here.
            If My.MySettings.Default.DoNotShowEncoding = True Then
                Encoding = lastEncoding
                SaveFileDialog1.ShowDialog(Me)
            Else
                ChooseEncoding.ShowDialog(Me)
            End If
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub
    Private Sub SearchGoogleMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchGoogleMenu.Click
        Try
            ' Only spaces become plus signs, and other characters in the selection go into the
            ' query unchanged. An empty selection gives an empty query, and Process.Start opens
            ' the search address in the default browser.
            Dim selectedword As String = Replace(TextBox1.SelectedText, " ", "+")
            Process.Start("https://www.google.co.uk/search?q=" + selectedword)
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub
    Private Sub CheckforupdatesMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckforupdatesMenu.Click
        Try
            ' The custom protocol is tried first. If starting it fails for any reason, updater.exe
            ' from the application folder is launched instead, and only a failure of that second
            ' start is reported.
            Process.Start("keepuptodate:*QuickPad")
        Catch ex1 As Exception
            Try
                Process.Start(Application.StartupPath & "\updater.exe")
            Catch ex2 As Exception
                If My.MySettings.Default.UseLanguageFile = True Then
                    INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                    MsgBox(ex2.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
                Else
                    MsgBox(ex2.Message, MsgBoxStyle.Exclamation, "ERROR!")
                End If
            End Try
        End Try
    End Sub
    Private Sub TalvivexOnlineMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TalvivexOnlineMenu.Click
        Try
            ' Opens the program's web page through the system's default handler for the address.
            Process.Start("http://www.quickpad-home.example/quickpad.php")
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the text between the first starttext found at or after StartPosition and the next
    ''' endtext after it, comparing case-insensitively with 1-based positions as InStr and Mid use.
    ''' For example, with StartPosition 1, input "a[b]c", starttext "[" and endtext "]",
    ''' startsearchat is 2, valuestart 3 and valueend 4, so Mid returns "b". The return type is not
    ''' declared, so the caller receives an Object.
    ''' </summary>
    Public Function GetStringBetween(ByVal inputText As String, ByVal starttext As String, ByVal endtext As String)
        Dim startsearchat As Long
        Dim valuestart As Long
        Dim valueend As Long
        startsearchat = InStr(StartPosition, inputText, starttext, CompareMethod.Text)
        valuestart = startsearchat + Len(starttext)
        valueend = InStr(valuestart, inputText, endtext, CompareMethod.Text)
        ' The first test holds only when starttext was found, since a miss makes InStr return 0
        ' and valuestart just Len(starttext). The second test rejects a missing endtext and an
        ' empty value: "[]" gives valuestart 2 and valueend 2.
        If valuestart >= StartPosition + Len(starttext) And valueend > valuestart Then
            Return Mid(inputText, valuestart, valueend - valuestart)
        Else
            ' Failure is signalled by this literal string rather than by an exception.
            Return "ERROR"
        End If
    End Function
    Private Sub OpenStartScreenMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenStartScreenMenu.Click
        Try
            ' ShowDialog makes the start screen modal over this form until it closes.
            Startscreen.ShowDialog(Me)
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, vbExclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, vbExclamation, "ERROR!")
            End If
        End Try
    End Sub
    Private Sub NewWindowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewWindowMenu.Click
        Try
            ' Starts a separate process of the executable in the application folder, which shares
            ' no in-memory state with this window.
            Process.Start(IO.Path.Combine(Application.StartupPath, "QuickPad.exe"))
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, vbExclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, vbExclamation, "ERROR!")
            End If
        End Try
    End Sub
    Public Sub FindCommand()
        Try
            ' Show, unlike ShowDialog, leaves the find form modeless, so the editor stays usable
            ' while it is open, and passing Me makes this form its owner.
            findReplaceForm.Show(Me)
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub
    Public Sub PrintDocument()
        Try
            ' Printing starts only when the user confirms the print dialog, and any other result
            ' prints nothing.
            If PrintDialog1.ShowDialog(Me) = DialogResult.OK Then PrintDocument1.Print()
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub
    Public Sub CutCommand()
        Try
            ' Cut and Paste act on TextBox1's current selection and the clipboard, and any
            ' exception they raise goes to ErrorMessage.
            TextBox1.Cut()
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub
    Public Sub PasteCommand()
        Try
            TextBox1.Paste()
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same steps as the Save As menu handler but can be called from elsewhere. It sets
    ''' the title without String.Format and sends errors to ErrorMessage.
    ''' </summary>
    Public Sub SaveDocumentAs()
        Try
            Dim lastEncoding As System.Text.Encoding = System.Text.Encoding.Default
            If My.MySettings.Default.LastEncoding = "ANSI" Then
                lastEncoding = System.Text.Encoding.Default
            ElseIf My.MySettings.Default.LastEncoding = "Unicode" Then
                lastEncoding = System.Text.Encoding.Unicode
            ElseIf My.MySettings.Default.LastEncoding = "Unicode big endian" Then
                lastEncoding = System.Text.Encoding.BigEndianUnicode
            ElseIf My.MySettings.Default.LastEncoding = "UTF-8" Then
                lastEncoding = System.Text.Encoding.UTF8
            End If
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                SaveFileDialog1.Title = INIControl.INIControl.ReadINI("Messages", "SaveAs", "", 1024)
            Else
                SaveFileDialog1.Title = "Save As..."
            End If
            ' As in the menu handler, Encoding is set here only when the encoding chooser is
            ' skipped.
            If My.MySettings.Default.DoNotShowEncoding = True Then
                Encoding = lastEncoding
                SaveFileDialog1.ShowDialog(Me)
            Else
                ChooseEncoding.ShowDialog(Me)
            End If
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub
End Class
