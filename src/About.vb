''' <summary>
''' Fills the version, publisher and build labels when the form loads. Close shuts the window, and
''' the update button clicks Form1's update menu. Every handler sends its errors to
''' Form1.ErrorMessage.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            VersionValue.Text = Application.ProductVersion
            PublisherValue.Text = Application.CompanyName
            BuildValue.Text = My.Application.Info.Version.Build.ToString()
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

    Private Sub CheckforupdatesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckforupdatesButton.Click
        Try
            ' PerformClick runs that menu item's Click handlers, so update checking stays in
            ' Form1.
            Form1.CheckforupdatesMenu.PerformClick()
        Catch ex As Exception
            Form1.ErrorMessage(ex)
        End Try
    End Sub

End Class
