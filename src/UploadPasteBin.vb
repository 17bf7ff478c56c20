Public Class UploadPasteBin

    Private ReadOnly _expireDates() As String = {"N", "10M", "1H", "1D", "1M"}

    Private Function Post(ByVal page As String, ByVal values As Collections.Specialized.NameValueCollection) As String
        Using client As New Net.WebClient()
            Dim answer As String = System.Text.Encoding.UTF8.GetString(client.UploadValues(My.MySettings.Default.PasteBinApiAddress & page, values))
            If answer.StartsWith("Bad API request") Then
                Throw New Exception(answer)
            End If
            Return answer
        End Using
    End Function

    Private Sub UploadPasteBin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ComboItem.SelectedIndex = 0
            ExpireList.SelectedIndex = 0
            UsernameBox.Enabled = AddAccount.Checked
            PasswordBox.Enabled = AddAccount.Checked
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

    Private Sub AddAccount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddAccount.CheckedChanged
        Try
            UsernameBox.Enabled = AddAccount.Checked
            PasswordBox.Enabled = AddAccount.Checked
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

    Private Sub UploadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadButton.Click
        Try
            Dim paste As New Collections.Specialized.NameValueCollection()
            paste.Add("api_dev_key", My.MySettings.Default.PasteBinDeveloperKey)
            paste.Add("api_option", "paste")
            paste.Add("api_paste_code", Form1.TextBox1.Text)
            paste.Add("api_paste_name", PasteNameBox.Text)
            paste.Add("api_paste_private", ComboItem.SelectedIndex.ToString())
            paste.Add("api_paste_expire_date", _expireDates(ExpireList.SelectedIndex))

            If AddAccount.Checked Then
                Dim login As New Collections.Specialized.NameValueCollection()
                login.Add("api_dev_key", My.MySettings.Default.PasteBinDeveloperKey)
                login.Add("api_user_name", UsernameBox.Text)
                login.Add("api_user_password", PasswordBox.Text)
                paste.Add("api_user_key", Post("api_login.php", login))
            End If

            MsgBox(Post("api_post.php", paste), MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

    Private Sub PasteBinLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles PasteBinLabel.LinkClicked
        Try
            Process.Start("https://pastebin.com/")
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Try
            Me.Close()
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

End Class
