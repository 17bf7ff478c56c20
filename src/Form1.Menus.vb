' Handles the editor window's menu commands: clipboard edits, status bar toggling, export to a
' file through Encrypt, find, date insertion, page setup, printing and preview, and opening helper
' windows or programs. Every handler except QuickPadSettingsMenu_Click wraps its work in Try/Catch
' and shows the exception message in a box. That box's title comes from the language INI file when
' My.Settings.UseLanguageFile is set, and is a fixed text otherwise. ErrorMessage holds the same
' logic as a routine of its own. Printing is split into pages by PrintDocument1_PrintPage, which
' keeps the unprinted rest of the text between calls and uses _printingMorePages to tell the first
' page of a job from later ones. Export attaches Filesave to the save dialog's FileOk event, so
' the file is written only after a name is confirmed.
Imports System.Text
Imports System.IO
Imports System.Drawing.Printing
Imports System.Xml
Imports QuickPad.Encryptions
Imports System.Media
Imports System.Drawing.Drawing2D
Imports ToolStripMenuItem = System.Windows.Forms.ToolStripMenuItem


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True between pages of one print job, so PrintPage goes on from the remainder in
    ''' _stringToPrint instead of reloading TextBox1.Text. It is set back to False on the last page
    ''' or on an error, so the next job starts from the full text.
    ''' </summary>
    Private _printingMorePages As Boolean

    ''' <summary>
    ''' Bound to both the menu item and CopyItem. Copy puts the current selection on the clipboard
    ''' and leaves the text unchanged.
    ''' </summary>
    Private Sub CopyMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyMenu.Click, CopyItem.Click
        Try
            TextBox1.Copy()
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                ' SelectINI must come before ReadINI so the title is read from the language file
                ' named in the settings. The section and key are Messages and ErrorMessageTitle,
                ' and the same pattern repeats in every catch block below.
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Unlike Copy, Cut removes the selection after putting it on the clipboard, and it is bound
    ''' only to CutMenu.
    ''' </summary>
    Private Sub CutMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutMenu.Click
        Try
            TextBox1.Cut()
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub DeleteMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteMenu.Click
        Try
            ' Assigning an empty string replaces the selection with nothing, deleting it without
            ' touching the clipboard. With no selection, the text stays as it is.
            TextBox1.SelectedText = ""
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub RunAsScriptMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RunAsScriptMenu.Click
        Try
            ' A new ScriptControl is built on each click, so no variables or procedures from an
            ' earlier run carry over.
            Dim myScriptControl As MSScriptControl.ScriptControl = New MSScriptControl.ScriptControl
            myScriptControl.Language = "VBScript"
            ' AddCode takes the whole text as a VBScript script and runs its statements outside
            ' procedures at once. Script errors arrive here as exceptions and go to the message box.
            myScriptControl.AddCode(TextBox1.Text)
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub StatusBarMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarMenu.Click
        Try
            ' Flips visibility and keeps the check mark in step with it. The ElseIf holds whenever
            ' the If fails, so exactly one branch runs.
            If StatusBarMenu.Checked Then
                StatusStrip1.Visible = False
                StatusBarMenu.Checked = False
            ElseIf Not StatusBarMenu.Checked Then
                StatusStrip1.Visible = True
                StatusBarMenu.Checked = True
            End If
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub ExportMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportMenu.Click
        Try
            ' String.Format with no arguments returns the text unchanged. The filter limits the
            ' dialog to .qpf files.
            ExportDialog.Filter = String.Format("QuickPad file|*.qpf")
            ' FileOk fires only when the user confirms a file name, so Filesave runs with
            ' ExportDialog.FileName already set. If the dialog is cancelled, nothing is written.
            RemoveHandler ExportDialog.FileOk, AddressOf Filesave
            ' Removing the handler before adding it keeps a single subscription across repeated
            ' clicks. Without this, every export would add another handler and Filesave would
            ' write the file once for each.
            AddHandler ExportDialog.FileOk, AddressOf Filesave
            ExportDialog.ShowDialog(Me)
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes TextBox1.Text, after passing it through Encrypt with a fixed key string, to the
    ''' chosen file in Encoding.Default. The False argument overwrites any existing file instead of
    ''' appending. The CancelEventArgs is never set, so the dialog closes even after an error
    ''' message.
    ''' </summary>
    Sub Filesave(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            Dim myWriter As New StreamWriter(ExportDialog.FileName, False, Encoding.Default)
            Dim encrypted As String
            encrypted = Encrypt(TextBox1.Text, "YOUR_ENCRYPTION_KEY")
            myWriter.Write(encrypted)
            myWriter.Close()
            Modified = False
            Me.Text = String.Format("QuickPad - {0}", Path.GetFileNameWithoutExtension(ExportDialog.FileName))
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub


    Private Sub FindMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindMenu.Click
        Try
            ' Show is modeless, so the find form stays open while the editor can still be used.
            findReplaceForm.Show()
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub TimeDateMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeDateMenu.Click
        Try
            ' Only the date is inserted, in the current culture's long date format. AppendText
            ' adds it at the end of the text, not at the caret.
            Dim TextBoxText As String = Date.Today.ToLongDateString
            TextBox1.AppendText(TextBoxText)
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub PageMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageMenu.Click
        Try
            ' The dialog result is not checked. Any changes are applied by the dialog itself to
            ' the page settings it is bound to.
            PageSetupDialog1.ShowDialog(Me)
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub PrintMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenu.Click
        Try
            ' Printing starts only on OK. Print then raises PrintDocument1_PrintPage once per page
            ' until HasMorePages is False.
            If PrintDialog1.ShowDialog(Me) = DialogResult.OK Then PrintDocument1.Print()
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub PrintPreviewMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewMenu.Click
        Try
            ' The preview window copies the main form's icon, title, size and position and gets a
            ' taskbar entry, so it opens over the editor in the same place.
            PrintPreviewDialog1.WindowState = FormWindowState.Normal
            PrintPreviewDialog1.Icon = Me.Icon
            PrintPreviewDialog1.Text = Me.Text
            PrintPreviewDialog1.BackColor = Color.White
            PrintPreviewDialog1.ShowInTaskbar = True
            PrintPreviewDialog1.Size = Me.Size
            PrintPreviewDialog1.MinimizeBox = True
            PrintPreviewDialog1.Location = Me.Location

            PrintPreviewDialog1.ShowDialog(Me)
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try

            ' On the first page of a job the whole text is loaded. Later pages keep the remainder
            ' cut at the end of the previous page.
            If Not _printingMorePages Then
                _stringToPrint = TextBox1.Text
            End If

            ' Find the text font and size and apply to the sub string
            Dim TextFont As Drawing.Font = TextBox1.Font

            ' Find the text color and apply to the sub string
            Dim TextColor As Color = TextBox1.ForeColor

            ' The number of characters in the string that will fit in the printing area
            Dim charsFitted As Integer

            ' The number of lines that will fit (not used in example)
            Dim linesFitted As Integer

            ' The size of the printing area
            Dim LayoutSize As SizeF

            ' Format the text
            Dim StrFormat As New StringFormat

            ' Define the printing area
            Dim LayoutArea As RectangleF = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)

            ' The height of the printing area
            LayoutSize = New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - TextFont.GetHeight(e.Graphics))

            ' Add word trimming to the StringFormat
            StrFormat.Trimming = StringTrimming.Word

            ' Find the number of characters that will fit in the printing area,
            ' based on the defined formatting, font, and layout size.
            e.Graphics.MeasureString(_stringToPrint, TextFont, LayoutSize, StrFormat, charsFitted, linesFitted)

            ' Define the size of the substring based on the number of characters that will fit
            Dim _stringToPrintPage As String = _stringToPrint.Substring(0, charsFitted)

            ' Print the substring to the page
            Using textBrush As New SolidBrush(TextColor)
                ' Only the measured prefix is drawn, into the full margin area. The measurement
                ' used a height one line shorter than that area, which leaves room so the last
                ' drawn line is not clipped at the bottom margin.
                e.Graphics.DrawString(_stringToPrintPage, TextFont, textBrush, LayoutArea, StrFormat)
            End Using

            ' If any characters are left, set the HasMorePages property to True
            If charsFitted < _stringToPrint.Length Then
                ' Example: with 5000 characters and 1800 fitting on page one, the last 3200
                ' characters are kept and printed from page two onward.
                _stringToPrint = _stringToPrint.Substring(charsFitted)
                ' Setting HasMorePages makes the print system raise PrintPage again for the next
                ' page.
                e.HasMorePages = True
                ' Keeps the next call from reloading TextBox1.Text over the remainder.
                _printingMorePages = True
            Else
                ' With empty text, charsFitted and the length are both 0, so one blank page prints
                ' and the job ends.
                e.HasMorePages = False
                ' Resetting the flag lets the next print or preview job begin again from the full
                ' text.
                _printingMorePages = False
            End If

        Catch ex As Exception
            ' Clearing the flag on error makes the next job restart from the full text rather than
            ' a stale remainder. HasMorePages keeps its default of False here, so the job stops.
            _printingMorePages = False
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub AboutMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenu.Click
        Try
            ' ShowDialog with Me as owner keeps About above the editor and blocks the editor until
            ' About closes.
            About.ShowDialog(Me)
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub QuickPadSettingsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickPadSettingsMenu.Click
        ' Opens Settings modally with the editor as owner, so the editor waits until it closes.
        Settings.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Shows ex.Message with the same title lookup as the catch blocks: the language file's title
    ''' when UseLanguageFile is set, otherwise "ERROR!".
    ''' </summary>
    Sub ErrorMessage(ByVal ex As Exception)
        If My.Settings.UseLanguageFile Then
            INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
        Else
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
        End If
    End Sub

    Private Sub InsertCharacterMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InsertCharacterMenu.Click
        Try
            ' Starts the system Character Map by program name. If it cannot be started, the
            ' exception goes to the message box below.
            Process.Start("charmap.exe")
        Catch ex As Exception
            If My.Settings.UseLanguageFile Then
                INIControl.INIControl.SelectINI(My.Settings.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

End Class
