' Gates Button1 on a complete 25-character serial entered in SerialBoxes1. The button's state is
' set once on load from IsLength25, then re-checked from AllLength on each tick of Timer1. Button3
' clears the entry and Button2 closes the form.
Imports System.Windows.Forms

Public Class ActivateForm
    Private _pass As String
    Private _base As String
    Private _days As String
    Private _runed As String
    Private _text As String

    Private Sub Activate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Sets the starting state so the button is correct before the first timer tick
            ' arrives.
            If SerialBoxes1.IsLength25 = False Then
                Button1.Enabled = False
            Else
                Button1.Enabled = True
            End If

        Catch ex As Exception


        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Me.Close()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Any exception during the check is swallowed, so the button keeps whatever state it
            ' had.
            If SerialBoxes1.AllLength = 25 Then
                Button1.Enabled = True
            Else
                Button1.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            SerialBoxes1.ClearEntered()
        Catch ex As Exception
            ' Clearing is the only action here that reports its errors to the user.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If SerialBoxes1.EnteredKeyWithoutDash = "" Then
                MsgBox("OK")
            End If
        Catch ex As Exception

        End Try
    End Sub
 
End Class
