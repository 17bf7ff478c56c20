Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Text
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to False after each successful write; the save paths in this file only ever clear it,
    ''' never set it.
    ''' </summary>
    Public Modified As Boolean = False
    ''' <summary>
    ''' Full path of the current file. An empty string means the document has no file yet, and
    ''' SaveCurrentDocument then opens a dialog instead of writing.
    ''' </summary>
    Public Doclocation As String = ""
    Public Docname As String = "Untitled"
    ''' <summary>
    ''' Set from the LastEncoding setting only when a never-saved document is saved with the
    ''' encoding prompt turned off.
    ''' </summary>
    Public Encoding As System.Text.Encoding = System.Text.Encoding.Default
    Public Allowclose As Boolean = False
    ''' <summary>
    ''' Newdoc, Opendoc and Closingform record a pending action. SaveCurrentDocument clears all
    ''' three before saving.
    ''' </summary>
    Public Newdoc As Boolean = False
    Public Opendoc As Boolean = False
    Public Closingform As Boolean = False
    Public ExportDialog As New SaveFileDialog

    ''' <summary>
    ''' The renderers are assigned after InitializeComponent because ToolStrip1 and StatusStrip1
    ''' only exist once it has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ToolStrip1.Renderer = New Renderers.Vs2010ToolStripRenderer()
        StatusStrip1.Renderer = New Renderers.Vs2010ToolStripRenderer()
    End Sub

    ''' <summary>
    ''' Saves to Doclocation if the document has a path. Files ending in .qpf are encrypted and
    ''' written with the system default encoding. Any other path is written as plain text in the
    ''' encoding named by the LastEncoding setting. If there is no path, the method only opens a
    ''' dialog.
    ''' </summary>
    Sub SaveCurrentDocument()
        Try
            Newdoc = False
            Opendoc = False
            Closingform = False
            ' Maps the LastEncoding setting name to an Encoding. An unrecognised or empty name
            ' keeps the default chosen here, so "UTF-16" would fall back to Encoding.Default.
            Dim encode As System.Text.Encoding = System.Text.Encoding.Default
            If My.MySettings.Default.LastEncoding = "ANSI" Then
                encode = System.Text.Encoding.Default
            ElseIf My.MySettings.Default.LastEncoding = "Unicode" Then
                encode = System.Text.Encoding.Unicode
            ElseIf My.MySettings.Default.LastEncoding = "Unicode big endian" Then
                encode = System.Text.Encoding.BigEndianUnicode
            ElseIf My.MySettings.Default.LastEncoding = "UTF-8" Then
                encode = System.Text.Encoding.UTF8
            End If
            ' The extension check is case-insensitive, so "Notes.QPF" also takes the encrypted
            ' path and ignores LastEncoding.
            If Doclocation.ToLower.EndsWith(".qpf") Then
                Dim sw As New System.IO.StreamWriter(Doclocation, False, System.Text.Encoding.Default)
                sw.AutoFlush = True
                sw.Write(Encryptions.Encrypt(TextBox1.Text, "YOUR_ENCRYPTION_KEY"))
                sw.Close()
                Modified = False
                ' Only the .qpf branch refreshes the window title. It uses the file name without
                ' its folder or extension.
                Text = String.Format("QuickPad - {0}", Path.GetFileNameWithoutExtension(Doclocation))
            Else
                ' An untitled document has no file to write to, so the user must pick one first.
                If Doclocation = "" Then
                    If My.MySettings.Default.UseLanguageFile = True Then
                        ' The dialog title comes from the "SaveAs" key of the "Messages" section
                        ' in the chosen language file, read with a 1024-character buffer.
                        INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                        SaveFileDialog1.Title = INIControl.INIControl.ReadINI("Messages", "SaveAs", "", 1024)
                    Else
                        SaveFileDialog1.Title = "Save As..."
                    End If
                    ' With the encoding prompt turned off, the stored encoding is used directly.
                    ' Otherwise ChooseEncoding is shown before any file dialog.
                    If My.MySettings.Default.DoNotShowEncoding = True Then
                        Encoding = encode
                        SaveFileDialog1.ShowDialog(Me)
                    Else
                        ChooseEncoding.ShowDialog(Me)
                    End If
                Else
                    ' Passing False to the StreamWriter overwrites the file rather than appending
                    ' to it.
                    Dim sw As New System.IO.StreamWriter(Doclocation, False, encode)
                    sw.Write(TextBox1.Text)
                    sw.AutoFlush = True
                    sw.Close()
                    Modified = False
                End If
            End If
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads FullScreenItem.Checked, which the caller sets first, and moves the form into or out of
    ''' borderless, maximised, topmost mode. When entering full screen, it saves the size, position
    ''' and maximised state so that leaving can restore them.
    ''' </summary>
    Sub Fullscreen()
        Try
            If FullScreenItem.Checked = True Then
                ' The restore values are captured only when entering full screen. Leaving it
                ' reuses whatever was stored last time.
                _restoreSize = Size
                _restoreLocation = Location
                If WindowState = FormWindowState.Maximized Then
                    _restoreMaximized = True
                ElseIf WindowState = FormWindowState.Normal Then
                    _restoreMaximized = False
                End If
            End If
            If FullScreenItem.Checked = False Then
                _fullScreen = False
                FullScreenMenu.Checked = False
                ' Returning to Normal before restoring the sizable border lets the form either
                ' re-maximise or take back its saved bounds.
                WindowState = FormWindowState.Normal
                FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                If _restoreMaximized = True Then
                    WindowState = FormWindowState.Maximized
                Else
                    Location = _restoreLocation
                    Size = _restoreSize
                End If
                StayAboveAll.Checked = False
                Me.TopMost = False
            Else
                _fullScreen = True
                FullScreenMenu.Checked = True
                ' Going to Normal before removing the border and maximising makes the maximise
                ' apply again to the borderless window, even if it was already maximised.
                WindowState = FormWindowState.Normal
                FormBorderStyle = Windows.Forms.FormBorderStyle.None
                WindowState = FormWindowState.Maximized
                ' Full screen also forces the window to stay on top, and leaving full screen turns
                ' that off, whatever it was before.
                StayAboveAll.Checked = True
                Me.TopMost = True
            End If
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub

    Private _wasTopMost As Boolean = False
    ''' <summary>
    ''' Index of the first line in TextBox1 that holds a QuickPad command. The value -1 means no
    ''' such line.
    ''' </summary>
    Dim found As Integer = -1

    Private Sub ExitMenu_Click(sender As System.Object, e As System.EventArgs)
        Try
            ' Any exception raised while closing is ignored, so the form simply stays open.
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitMenu.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each call builds a new PrintDocument with Print_PrintPage attached, so handlers never pile
    ''' up on one shared instance.
    ''' </summary>
    Private Function PreparePrintDocument() As Printing.PrintDocument

        Dim printDoc1 = New Printing.PrintDocument()
        AddHandler printDoc1.PrintPage, AddressOf Print_PrintPage
        Return printDoc1
    End Function

    ''' <summary>
    ''' Draws shapes inside the page margins, not the text: a rectangle, a dashed ellipse and a
    ''' diamond. Everything fits on one page.
    ''' </summary>
    Private Sub Print_PrintPage(sender As Object, e As Printing.PrintPageEventArgs)
        e.Graphics.DrawRectangle(Pens.Black, e.MarginBounds)
        Dim thickPen As New Pen(Color.Black, 5)
        thickPen.DashStyle = Drawing2D.DashStyle.Dash
        e.Graphics.DrawEllipse(thickPen, e.MarginBounds)
        thickPen.Dispose()
        Dim leftPoint = e.MarginBounds.X
        Dim topPoint = e.MarginBounds.Y
        ' rightPoint and bottomPoint hold the margin width and height, not its edges.
        Dim rightPoint = e.MarginBounds.Width
        Dim bottomPoint = e.MarginBounds.Height
        ' The diamond joins the midpoints of the four margin sides. For margins X=100, Y=100,
        ' W=600, H=800 the points are (100,500), (400,100), (700,500) and (400,900).
        Dim diamond As Point() = _
            New Point() {New Point(leftPoint, topPoint + (bottomPoint \ 2)), _
                        New Point(leftPoint + (rightPoint \ 2), topPoint), _
                        New Point(leftPoint + rightPoint, topPoint + (bottomPoint \ 2)), _
                        New Point(leftPoint + (rightPoint \ 2), topPoint + bottomPoint)}
        Using polygonPen As New Pen(Color.Black, 5)
            e.Graphics.DrawPolygon(polygonPen, diamond)
        End Using
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Scans the text for the first line that contains a QuickPad command marker and ends in "}",
    ''' then acts on that line only.
    ''' </summary>
    Private Sub RunAsQuickPadMenu_Click(sender As System.Object, e As System.EventArgs) Handles RunAsQuickPadMenu.Click
        Try
            found = -1
            For line = 0 To TextBox1.Lines.Length - 1
                ' A line such as "QP:{open.file;notepad.exe}" matches. The same marker followed by
                ' trailing spaces does not, because the line must end exactly in "}".
                If TextBox1.Lines(line).Contains("QP:{download.file;") AndAlso TextBox1.Lines(line).EndsWith("}") Then
                    found = line
                    Exit For
                ElseIf TextBox1.Lines(line).Contains("QP:{open.file;") AndAlso TextBox1.Lines(line).EndsWith("}") Then
                    found = line
                    Exit For
                End If
            Next

            If found = -1 Then
            ElseIf TextBox1.Lines(found).Contains("QP:{download.file;") AndAlso TextBox1.Lines(found).EndsWith("}") Then
                Dim dlgDialog As New FolderBrowserDialog
                dlgDialog.Description = String.Format("Choose location of where to save the file...")
            ElseIf TextBox1.Lines(found).Contains("QP:{open.file;") AndAlso TextBox1.Lines(found).EndsWith("}") Then
                ' Passes the text between ';' and '}' to Process.Start, which opens it as a
                ' program, document or URL.
                Diagnostics.Process.Start(GetStringBetween(TextBox1.Lines(found), ";", "}"))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub


    Private _fullScreen As Boolean = False
    Private Sub Form1_Move(sender As Object, e As System.EventArgs) Handles Me.Move
        Try


            ' Stores the location on every move, so the last position is kept even if no resize
            ' follows.
            WindowLocation = Location
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub

    Private Sub Form1_ResizeEnd(sender As Object, e As System.EventArgs) Handles Me.ResizeEnd
        Try
            ' ResizeEnd fires once after a drag ends, so the size is stored once per resize rather
            ' than on every step.
            WindowSize = Size
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub

    Private Sub DownloadMenu_Click(sender As System.Object, e As System.EventArgs) Handles DownloadMenu.Click
        Try
            DownloadLanugageFile.ShowDialog(Me)
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub

    Private Sub ExportPassword_Click(sender As Object, e As System.EventArgs)
        Try
            My.Forms.ExportPassword.ShowDialog()
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Read-only mode hides the toolbar and disables the File, Edit, Format and Snips menus, so
    ''' editing commands can't be reached. Turning it off restores the background from the
    ''' TextBackcolor setting.
    ''' </summary>
    Private Sub ReadOnlyMenu_Click(sender As System.Object, e As System.EventArgs) Handles ReadOnlyMenu.Click
        Try

            If ReadOnlyMenu.Checked = False Then
                ReadOnlyMenu.Checked = True
                TextBox1.ReadOnly = True
                ToolStrip1.Visible = False
                FileMenu.Enabled = False
                EditMenu.Enabled = False
                FormatMenu.Enabled = False
                SnipsMenu.Enabled = False
                TextBox1.BackColor = Drawing.Color.LightGray
            Else
                FileMenu.Enabled = True
                EditMenu.Enabled = True
                FormatMenu.Enabled = True
                SnipsMenu.Enabled = True
                ReadOnlyMenu.Checked = False
                TextBox1.ReadOnly = False
                ToolStrip1.Visible = True
                TextBox1.BackColor = My.MySettings.Default.TextBackcolor
            End If
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub

    Private Sub NewItem_Click(sender As System.Object, e As System.EventArgs) Handles NewItem.Click
        Me.NewDocument()
    End Sub

    ''' <summary>
    ''' Toggles both the menu check and TopMost, keeping the two in step.
    ''' </summary>
    Private Sub StayAboveAll_Click(sender As System.Object, e As System.EventArgs) Handles StayAboveAll.Click
        Try
            If StayAboveAll.Checked = True Then
                StayAboveAll.Checked = False
                Me.TopMost = False
            Else
                StayAboveAll.Checked = True
                Me.TopMost = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Exceptions from SaveDocumentAs are discarded here and never reported.
    ''' </summary>
    Private Sub SaveAsItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveAsItem.Click
        Try
            Me.SaveDocumentAs()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OpenItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenItem.Click
        Try
            Me.OpenDocument()
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub

    Private Sub PrintItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintItem.Click
        Try
            Me.PrintDocument()
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub

    Sub UndoCommand()
        Try
            TextBox1.Undo()
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub
    Private Sub UndoItem_Click(sender As System.Object, e As System.EventArgs) Handles UndoItem.Click
        UndoCommand()
    End Sub

    Private Sub CutItem_Click(sender As System.Object, e As System.EventArgs) Handles CutItem.Click
        Me.CutCommand()
    End Sub

    Private Sub PasteItem_Click(sender As System.Object, e As System.EventArgs) Handles PasteItem.Click
        Me.PasteCommand()
    End Sub

    Private Sub FullScreenItem_Click(sender As System.Object, e As System.EventArgs) Handles FullScreenItem.Click
        Me.Fullscreen()

    End Sub


    Private Sub SaveItem_ButtonClick(sender As System.Object, e As System.EventArgs) Handles SaveItem.ButtonClick
        Me.SaveCurrentDocument()

    End Sub

    Private Sub MenuItem8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ActivateForm.ShowDialog(Me)
        Catch ex As Exception
            MsgBox(ex.StackTrace)
        End Try
    End Sub

    Private Sub MenuItem10_Click_1(sender As System.Object, e As System.EventArgs)
        Try
            Quickcodehome.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads an assembly from the chosen file and creates an instance of "Calculator.Plugin.New".
    ''' If that type is missing, GetType returns Nothing, and CreateInstance then throws an error
    ''' that ErrorMessage reports.
    ''' </summary>
    Private Sub MenuItem15_Click(sender As System.Object, e As System.EventArgs)
        Try
            Dim dlg As New OpenFileDialog
            dlg.FileName = ""
            If Not dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Else
                Dim DLL As Reflection.Assembly = Reflection.Assembly.LoadFile(dlg.FileName)
                Dim Applib As Type = DLL.GetType("Calculator.Plugin.New")
                Dim Appobj As Object = Activator.CreateInstance(Applib)
            End If
        Catch ex As Exception
            ErrorMessage(ex)
        End Try
    End Sub

    Private Sub UploadPastebin_Click(sender As System.Object, e As System.EventArgs) Handles UploadPastebin.Click
        My.Forms.UploadPasteBin.ShowDialog(Me)
    End Sub
    Private Sub FindItem_Click(sender As System.Object, e As System.EventArgs) Handles FindItem.Click
        Me.FindCommand()
    End Sub
    ''' <summary>
    ''' Sets FullScreenItem to the opposite of the current mode before calling Fullscreen, because
    ''' Fullscreen decides what to do from that check state.
    ''' </summary>
    Private Sub FullScreenMenu_Click(sender As System.Object, e As System.EventArgs) Handles FullScreenMenu.Click
        If _fullScreen = True Then
            FullScreenItem.Checked = False
            Me.Fullscreen()
        Else
            FullScreenItem.Checked = True
            Me.Fullscreen()

        End If
    End Sub
End Class
