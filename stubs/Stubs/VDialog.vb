' Stand-in for the VDialog library (LukeSw.Windows.Forms), a task-dialog style message box that no
' package registry serves. Show opens a real modal window with the title, the main instruction
' and one button for each VDialogButton, and returns the result of the button clicked, or Cancel
' when the window is closed another way.
Namespace LukeSw.Windows.Forms
    Public Enum VDialogResult
        None
        Yes
        No
        Cancel
    End Enum

    Public Enum VDialogSound
        None
        Information
    End Enum

    Public Enum VDialogDefaultButton
        None
        AcceptButton
    End Enum

    Public Class VDialogButton
        Public ReadOnly Property Result As VDialogResult
        Public ReadOnly Property Text As String

        Public Sub New(ByVal result As VDialogResult, ByVal text As String)
            Me.Result = result
            Me.Text = text
        End Sub
    End Class

    Public Class VDialog
        Public Property Sound As VDialogSound
        Public Property WindowTitle As String = ""
        Public Property MainInstruction As String = ""
        Public Property LockSystem As Boolean
        Public Property DefaultButton As VDialogDefaultButton
        Public Property Buttons As VDialogButton() = {}
        Public Property Owner As IWin32Window

        Public Function Show() As VDialogResult
            Dim result As VDialogResult = VDialogResult.Cancel
            Using window As New Form()
                window.Text = WindowTitle
                window.FormBorderStyle = FormBorderStyle.FixedDialog
                window.MaximizeBox = False
                window.MinimizeBox = False
                window.ShowInTaskbar = False
                window.StartPosition = If(Owner Is Nothing, FormStartPosition.CenterScreen, FormStartPosition.CenterParent)
                window.ClientSize = New Size(380, 110)
                Dim instruction As New Label With {.Text = MainInstruction, .Location = New Point(12, 12), .Size = New Size(356, 48),
                    .Font = New Font(SystemFonts.MessageBoxFont.FontFamily, 11.0!), .ForeColor = Color.FromArgb(0, 51, 153)}
                Dim strip As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Bottom, .Height = 40,
                    .Padding = New Padding(6), .BackColor = SystemColors.Control}
                window.Controls.Add(instruction)
                window.Controls.Add(strip)
                For i As Integer = Buttons.Length - 1 To 0 Step -1
                    Dim choice As VDialogButton = Buttons(i)
                    Dim button As New Button With {.Text = choice.Text, .AutoSize = True, .MinimumSize = New Size(80, 25)}
                    AddHandler button.Click, Sub()
                                                 result = choice.Result
                                                 window.Close()
                                             End Sub
                    strip.Controls.Add(button)
                    If i = 0 AndAlso DefaultButton = VDialogDefaultButton.AcceptButton Then
                        window.AcceptButton = button
                        window.ActiveControl = button
                    End If
                Next
                If Sound = VDialogSound.Information Then Media.SystemSounds.Asterisk.Play()
                window.ShowDialog(Owner)
            End Using
            Return result
        End Function
    End Class
End Namespace
