' Implements the undo and select-all menu commands and starting a new document, and builds the
' title and save-changes prompt used before edits are discarded. When the UseLanguageFile setting
' is on, user-facing text comes from an INI language file through SelectINI followed by ReadINI;
' otherwise fixed English strings are used. NewDocument either hands off to AskToSaveChanges with
' the Newdoc flag set, or clears TextBox1 and resets the caption and the Modified, Docname and
' Doclocation state itself. Exceptions in these commands are shown in a message box instead of
' being rethrown.
Imports System.Windows.Forms
Imports System.Drawing.Printing

Imports System.Security.Cryptography
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports Microsoft.Win32
Imports INIControl.INIControl
Imports LukeSw.Windows.Forms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub UndoMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoMenu.Click
        Try
            TextBox1.Undo()
        Catch ex As Exception
            ' Only the message box title is localized; the body is always the exception's own
            ' message.
            If My.MySettings.Default.UseLanguageFile Then
                SelectINI(My.MySettings.Default.LanguageFileLocation)

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub SelectAllMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllMenu.Click
        Try
            TextBox1.SelectAll()
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile Then
                SelectINI(My.MySettings.Default.LanguageFileLocation)

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Function CheckDocumentLocation() As String
        If String.IsNullOrEmpty(Doclocation) Then
            Return "Untitled"
        Else

            Return Path.GetFileNameWithoutExtension(Doclocation)
        End If
    End Function

    ''' <summary>
    ''' When Docname is set, the title still comes from Doclocation, not from Docname. An empty
    ''' Docname gives the language file's UntitledString only if the file is enabled and exists, and
    ''' "Untitled" if it is enabled but missing. Otherwise CheckDocumentLocation decides, which
    ''' itself returns "Untitled" for an empty location.
    ''' </summary>
    Function CheckTitle() As String
        If String.IsNullOrEmpty(Docname) Then
            If My.MySettings.Default.UseLanguageFile Then
                If My.Computer.FileSystem.FileExists(My.MySettings.Default.LanguageFileLocation) Then
                    Return ReadINI("Messages", "UntitledString", "", 1024)
                Else
                    Return "Untitled"
                End If
            Else
                Return CheckDocumentLocation()
            End If
        Else
            Return CheckDocumentLocation()

        End If
    End Function

    ''' <summary>
    ''' Returns a configured dialog without showing it; the caller shows it and acts on Yes, No or
    ''' Cancel. The Save button is the default.
    ''' </summary>
    Function SaveChangesDialog() As VDialog
        ' A language file that is enabled but missing falls back to the English texts, as in
        ' CheckTitle.
        If My.MySettings.Default.UseLanguageFile AndAlso My.Computer.FileSystem.FileExists(My.MySettings.Default.LanguageFileLocation) Then
            SelectINI(My.MySettings.Default.LanguageFileLocation)
            Dim VDialog1 As New VDialog
            VDialog1.Sound = VDialogSound.Information
            ' The INI strings are used as format strings, so the document title appears only where
            ' they contain a {0} placeholder.
            VDialog1.WindowTitle = String.Format(ReadINI("Messages", "SaveChangesTo", "", 1024), CheckTitle)
            VDialog1.MainInstruction = String.Format(ReadINI("Messages", "DoYouWantToSaveChangesTo", "", 1024), CheckTitle)
            VDialog1.LockSystem = False
            VDialog1.DefaultButton = VDialogDefaultButton.AcceptButton
            VDialog1.Buttons = New VDialogButton() {New VDialogButton(VDialogResult.Yes, ReadINI("Messages", "Save", "", 1024)), New VDialogButton(VDialogResult.No, ReadINI("Messages", "DontSave", "", 1024)), New VDialogButton(VDialogResult.Cancel, ReadINI("Messages", "Cancel", "", 1024))}
            Return VDialog1
        Else
            SelectINI(My.MySettings.Default.LanguageFileLocation)
            Dim VDialog1 As New VDialog
            VDialog1.Sound = VDialogSound.Information
            VDialog1.MainInstruction = String.Format("Do you want to save changes to '{0}'?", CheckTitle)
            VDialog1.LockSystem = False
            VDialog1.WindowTitle = String.Format("Save Changes to '{0}'?", CheckTitle)
            VDialog1.DefaultButton = VDialogDefaultButton.AcceptButton
            ' The ampersand before each caption letter makes that letter the button's access key.
            VDialog1.Buttons = New VDialogButton() {New VDialogButton(VDialogResult.Yes, "&Save"), New VDialogButton(VDialogResult.No, "&Don't Save"), New VDialogButton(VDialogResult.Cancel, "&Cancel")}
            Return VDialog1
        End If

    End Function

    ''' <summary>
    ''' Starts a new document. An unsaved document goes through AskToSaveChanges; otherwise the
    ''' editor is cleared directly.
    ''' </summary>
    Sub NewDocument()
        Try
            If Modified Then

                ' These flags are set before AskToSaveChanges runs, so while it runs they describe a
                ' pending new document rather than an open or a close.
                Closingform = False
                Newdoc = True
                Opendoc = False
                ' This branch leaves the text, caption and document fields untouched.
                AskToSaveChanges()


            Else
                Closingform = False
                Newdoc = True
                Opendoc = False


                ' The text is cleared before Modified is set to False, so Modified ends as False
                ' even if changing the text marks it.
                TextBox1.Text = ""
                If My.MySettings.Default.UseLanguageFile Then
                    If My.Computer.FileSystem.FileExists(My.MySettings.Default.LanguageFileLocation) Then
                        SelectINI(My.MySettings.Default.LanguageFileLocation)
                        ' The caption becomes "QuickPad - " followed by the localized untitled
                        ' string. The two branches below produce the same English caption whether
                        ' the language file is missing or turned off.
                        Me.Text = String.Format("QuickPad - {0}", ReadINI("Messages", "UntitledString", "", 1024))
                    Else
                        Me.Text = String.Format("QuickPad - {0}", "Untitled")
                    End If
                Else
                    Me.Text = String.Format("QuickPad - {0}", "Untitled")
                End If

                Modified = False
                ' With both emptied, CheckTitle and CheckDocumentLocation report the document as
                ' untitled on their next call.
                Docname = ""
                Doclocation = ""
            End If

        Catch ex As Exception
            ' Errors from AskToSaveChanges also land here and are shown instead of propagating.
            If My.MySettings.Default.UseLanguageFile Then
                SelectINI(My.MySettings.Default.LanguageFileLocation)

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If

        End Try

    End Sub

    ''' <summary>
    ''' There is no handler here because NewDocument catches and reports its own errors.
    ''' </summary>
    Private Sub NewMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewMenu.Click
        NewDocument()
    End Sub
End Class
