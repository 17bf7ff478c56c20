' Lets the user pick a text encoding before saving. The combo index is mapped both to an Encoding,
' assigned to Form1.Encoding, and to a name stored in the LastEncoding setting. The remember
' checkbox is stored as DoNotShowEncoding. The form then closes and opens Form1's save dialog.
' When UseLanguageFile is set, the dialog title and error box titles come from the language INI
' file; otherwise built-in English text is used.
Imports System.Windows.Forms
Imports INIControl

Public Class ChooseEncoding

    Private Sub ChooseEncoding_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Index 0 is the ANSI entry, so ANSI is preselected.
            ComboBox1.SelectedIndex = 0
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile = True Then
                ' SelectINI comes first so that the following ReadINI reads from the chosen
                ' language file.
                Call INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Try         

            ' Each index gives an encoding and a stored name: 0 is Default/"ANSI", 1 is Unicode, 2
            ' is BigEndianUnicode, and 3 is UTF8/"UTF-8". For any other index, both Form1.Encoding
            ' and LastEncoding are left unchanged.
            If ComboBox1.SelectedIndex = 0 Then
                Form1.Encoding = System.Text.Encoding.Default
                My.MySettings.Default.LastEncoding = "ANSI"
                ' Each branch saves and reloads right away, so the new value is persisted before
                ' the flag below is written.
                My.MySettings.Default.Save()
                My.MySettings.Default.Reload()
            ElseIf ComboBox1.SelectedIndex = 1 Then
                Form1.Encoding = System.Text.Encoding.Unicode
                My.MySettings.Default.LastEncoding = "Unicode"
                My.MySettings.Default.Save()
                My.MySettings.Default.Reload()
            ElseIf ComboBox1.SelectedIndex = 2 Then
                Form1.Encoding = System.Text.Encoding.BigEndianUnicode
                ' The stored text is the list item "Unicode big endian", which every reader of
                ' LastEncoding compares with.
                My.MySettings.Default.LastEncoding = "Unicode big endian"
                My.MySettings.Default.Save()
                My.MySettings.Default.Reload()
            ElseIf ComboBox1.SelectedIndex = 3 Then
                Form1.Encoding = System.Text.Encoding.UTF8
                My.MySettings.Default.LastEncoding = "UTF-8"
                My.MySettings.Default.Save()
                My.MySettings.Default.Reload()
            End If

            ' Both states are written, so unchecking the box clears an earlier True.
            If RememberCheckbox.Checked = True Then
                My.MySettings.Default.DoNotShowEncoding = True
                My.MySettings.Default.Save()
                My.MySettings.Default.Reload()
            Else
                My.MySettings.Default.DoNotShowEncoding = False
                My.MySettings.Default.Save()
                My.MySettings.Default.Reload()
            End If

            ' Code after Close still runs, so the save dialog opens once this form has been
            ' closed.
            Me.Close()

            If My.MySettings.Default.UseLanguageFile = True Then
                Call INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                Form1.SaveFileDialog1.Title = INIControl.INIControl.ReadINI("Messages", "SaveAs", "", 1024)
            Else
                Form1.SaveFileDialog1.Title = "Save As..."
            End If

            Form1.SaveFileDialog1.ShowDialog()

        Catch ex As Exception
            ' Uses the same localized error title as the load handler.
            If My.MySettings.Default.UseLanguageFile = True Then
                Call INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle", "", 1024))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERROR!")
            End If
        End Try
    End Sub

End Class
