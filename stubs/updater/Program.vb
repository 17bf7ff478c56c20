' Stand-in for updater.exe, the maker's updater, which Help > Check for updates starts from the
' program's folder. It only shows that it was started: a window titled "QuickPad Updater" saying
' so. It looks for no update and uses no network.
Module Program
    Sub Main()
        Dim window As New Form With {.Text = "QuickPad Updater", .ClientSize = New Size(320, 80)}
        window.Controls.Add(New Label With {.Text = "Updater stand-in: started by QuickPad.", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
        Application.Run(window)
    End Sub
End Module
