Public Class findReplaceForm

    Private Function FindFrom(ByVal source As String, ByVal start As Integer) As Integer
        If MatchCaseCheckbox.Checked Then
            Return source.IndexOf(FindTextBox.Text, start, StringComparison.Ordinal)
        Else
            Return source.IndexOf(FindTextBox.Text, start, StringComparison.OrdinalIgnoreCase)
        End If
    End Function

    Private Sub NotFound()
        MsgBox(String.Format("Cannot find ""{0}"".", FindTextBox.Text), MsgBoxStyle.Information, "QuickPad")
    End Sub

    Private Sub FindNext()
        Dim index As Integer = FindFrom(Form1.TextBox1.Text, Form1.TextBox1.SelectionStart + Form1.TextBox1.SelectionLength)
        If index = -1 Then
            NotFound()
        Else
            Form1.TextBox1.Select(index, FindTextBox.Text.Length)
            Form1.TextBox1.ScrollToCaret()
        End If
    End Sub

    Private Sub findReplaceForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Owner = Form1
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

    Private Sub findReplaceForm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Try
            ' The found text stays marked in the editor while this form has the focus.
            Form1.TextBox1.HideSelection = Not Visible
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closing only hides the form, so the texts LoadLanguage gave it stay when it is opened again.
    ''' </summary>
    Private Sub findReplaceForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If e.CloseReason = CloseReason.UserClosing Then
                e.Cancel = True
                Hide()
            End If
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

    Private Sub ButtonNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext.Click
        Try
            If FindTextBox.Text <> "" Then
                FindNext()
            End If
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

    Private Sub ButtonReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReplace.Click
        Try
            If FindTextBox.Text <> "" Then
                If Form1.TextBox1.SelectionLength = FindTextBox.Text.Length AndAlso FindFrom(Form1.TextBox1.SelectedText, 0) = 0 Then
                    Form1.TextBox1.SelectedText = ReplaceTextBox.Text
                End If
                FindNext()
            End If
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

    Private Sub ButtonReplaceAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReplaceAll.Click
        Try
            If FindTextBox.Text <> "" Then
                Dim source As String = Form1.TextBox1.Text
                Dim index As Integer = FindFrom(source, 0)
                If index = -1 Then
                    NotFound()
                Else
                    Dim result As New System.Text.StringBuilder()
                    Dim last As Integer = 0
                    Do While index <> -1
                        result.Append(source, last, index - last).Append(ReplaceTextBox.Text)
                        last = index + FindTextBox.Text.Length
                        index = FindFrom(source, last)
                    Loop
                    result.Append(source, last, source.Length - last)
                    Form1.TextBox1.Text = result.ToString()
                End If
            End If
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

End Class
