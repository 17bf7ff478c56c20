' Shows a start screen that leads to the editor form (new document or open file), to the settings
' dialog or to exit, and lets the user choose or clear a background picture for its panel. The
' picture path is written to the user settings when a file is chosen and read back at load.
' Whenever an image is replaced, the old one is disposed after the panel holds the new one. Every
' handler except the panel double-click catches its own exceptions. The handlers that report an
' error show it in a message box, titled from the language INI file's Messages section when that
' setting is on and with a fixed title otherwise.
Imports System.ComponentModel

Public Class Startscreen

    ''' <summary>
    ''' Shows the editor and turns it into an empty document. The inner handler catches failures
    ''' during the reset, and the outer one catches failures in Show itself.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Form1.Show()
            Try
                ' With unsaved changes, the editor's own NewDocument is left to deal with them.
                ' Otherwise the editor's state is reset here to an unnamed, unmodified new
                ' document with no path, not flagged as opened or closing.
                If Form1.Modified = True Then
                    Form1.NewDocument()
                Else
                    Form1.Closingform = False
                    Form1.Newdoc = True
                    Form1.Opendoc = False
                    Form1.TextBox1.Text = ""
                    Form1.Text = "QuickPad - " & "Untitled"
                    Form1.Modified = False
                    Form1.Docname = ""
                    Form1.Doclocation = ""

                End If
                ' Runs only when the reset finished without an exception. After a failure, the
                ' start screen stays open behind the error message.
                Me.Close()
            Catch ex As Exception
                If My.MySettings.Default.UseLanguageFile Then
                    INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
                Else
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
                End If
            End Try
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Hides rather than closes the start screen, then shows the editor's open dialog modally with
    ''' the editor as owner. The dialog's result is not used here.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Form1.Show()
            Me.Hide()
            Form1.OpenFileDialog1.ShowDialog(Form1)
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The start screen closes, and then the editor, once it takes input again: it asks about
        ' unsaved changes first and ends the program unless the question is cancelled.
        Try
            Me.Close()
            Form1.BeginInvoke(New MethodInvoker(AddressOf Form1.Close))
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' The settings dialog is modal, so this handler waits until it closes while the start
            ' screen stays open.
            My.Forms.Settings.ShowDialog()
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub Panel1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.DoubleClick
        Try
            ' Opens the start screen's own file dialog, whose FileOk handler applies the chosen
            ' picture. Any error here is dropped without a message.
            OpenFileDialog1.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Try
            ' Keeps the old image so it can be disposed only after the new one is in place. If
            ' Bitmap.FromFile throws, the panel keeps the old image and the stored path is not
            ' changed.
            Dim previous As Image = Panel1.BackgroundImage
            Panel1.BackgroundImage = Bitmap.FromFile(OpenFileDialog1.FileName)
            If previous IsNot Nothing Then previous.Dispose()
            ' The path is stored only after the file has loaded as an image. Save persists it for
            ' the next start, and Reload rereads the stored values.
            My.MySettings.Default.StartscreenImage = OpenFileDialog1.FileName
            My.MySettings.Default.Save()
            My.MySettings.Default.Reload()
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Applies the language title and the saved picture. A language file that is switched on but
    ''' missing leaves the designer title in place without an error.
    ''' </summary>
    Private Sub Startscreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If My.MySettings.Default.UseLanguageFile Then
                If My.Computer.FileSystem.FileExists(My.MySettings.Default.LanguageFileLocation) Then
                    INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                    ' An INI file is selected first and then read, and every other INI read in
                    ' this form follows the same order.
                    Me.Text = INIControl.INIControl.ReadINI("StartScreen", "Title", "", 1024)
                End If
            End If
            ' An empty path means no picture. A path whose file no longer exists is skipped
            ' silently, and the setting keeps that path.
            If My.MySettings.Default.StartscreenImage <> "" Then
                If My.Computer.FileSystem.FileExists(My.MySettings.Default.StartscreenImage) Then
                    Dim previous As Image = Panel1.BackgroundImage
                    Panel1.BackgroundImage = Bitmap.FromFile(My.MySettings.Default.StartscreenImage)
                    If previous IsNot Nothing Then previous.Dispose()
                End If
            End If
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub Panel1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseClick
        Try
            ' Only a right click clears the picture; other buttons are ignored. The stored path is
            ' emptied and saved before the image is disposed and detached, so the next load shows
            ' no picture.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                My.MySettings.Default.StartscreenImage = ""
                My.MySettings.Default.Save()
                My.MySettings.Default.Reload()
                If Panel1.BackgroundImage IsNot Nothing Then Panel1.BackgroundImage.Dispose()
                ' Detaching after disposal keeps the panel from holding a disposed image.
                Panel1.BackgroundImage = Nothing
            End If
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reapplies the language-file title after every title change, so a title set elsewhere is
    ''' replaced while a language file is in use. Errors here are ignored without a message.
    ''' </summary>
    Private Sub Startscreen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.TextChanged
        Try
            If My.MySettings.Default.UseLanguageFile Then
                If My.Computer.FileSystem.FileExists(My.MySettings.Default.LanguageFileLocation) Then
                    INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                    ' Assigning the title here raises this same event again.
                    Me.Text = INIControl.INIControl.ReadINI("StartScreen", "Title", "", 1024)
                End If
            End If
        Catch ex As Exception
            
        End Try
    End Sub
End Class
