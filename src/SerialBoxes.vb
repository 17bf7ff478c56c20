''' <summary>
''' Five boxes of five characters each for entering a 25-character key, shown with dashes between
''' them.
''' </summary>
Public Class SerialBoxes
    Inherits UserControl

    Private ReadOnly _boxes(4) As TextBox

    Public Sub New()
        Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoSize = True, .WrapContents = False}
        For i As Integer = 0 To 4
            If i > 0 Then flow.Controls.Add(New Label With {.Text = "-", .AutoSize = True, .Margin = New Padding(0, 6, 0, 0)})
            _boxes(i) = New TextBox With {.MaxLength = 5, .Width = 72, .CharacterCasing = CharacterCasing.Upper}
            flow.Controls.Add(_boxes(i))
        Next
        Controls.Add(flow)
    End Sub

    Public ReadOnly Property AllLength As Integer
        Get
            Return _boxes.Sum(Function(box) box.TextLength)
        End Get
    End Property

    Public ReadOnly Property IsLength25 As Boolean
        Get
            Return AllLength = 25
        End Get
    End Property

    Public ReadOnly Property EnteredKeyWithoutDash As String
        Get
            Return String.Concat(_boxes.Select(Function(box) box.Text))
        End Get
    End Property

    Public Sub ClearEntered()
        For Each box As TextBox In _boxes
            box.Clear()
        Next
    End Sub
End Class
