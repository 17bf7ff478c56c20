' Stand-in for charmap.exe, the character map of another system. It only shows that it was
' started: a window titled "Character Map" saying so.
Module Program
    Sub Main()
        Dim window As New Form With {.Text = "Character Map", .ClientSize = New Size(320, 80)}
        window.Controls.Add(New Label With {.Text = "Character Map stand-in: started by QuickPad.", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
        Application.Run(window)
    End Sub
End Module
