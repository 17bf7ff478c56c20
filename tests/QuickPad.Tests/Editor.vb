''' <summary>Shared steps of the tests that work the main window in this process.</summary>
Public Module Editor
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "quickpad-tests-" & Guid.NewGuid().ToString("N"))

    ''' <summary>The main window holding an empty untitled document, with default settings.</summary>
    Public Function Fresh() As QuickPad.Form1
        Directory.CreateDirectory(Folder)
        Dim f As QuickPad.Form1 = Ui.Main
        Ui.Run(Sub()
                   QuickPad.My.MySettings.Default.Reset()
                   f.TextBox1.Text = ""
                   f.Modified = False
                   f.Doclocation = ""
                   f.Docname = ""
                   f.Allowclose = False
                   f.Text = "QuickPad - Untitled"
               End Sub)
        Return f
    End Function

    Public Function TempPath(ByVal name As String) As String
        Return Path.Combine(Folder, name)
    End Function

    ''' <summary>The answer that picks path in a file dialog.</summary>
    Public Function Choose(ByVal path As String) As Action(Of Form)
        Return Sub(dialog) Ui.ChooseFile(dialog, path)
    End Function

    Public Function Press(ByVal button As String) As Action(Of Form)
        Return Sub(window) Ui.Click(window, button)
    End Function

    ''' <summary>The answer to the encoding dialog: the list entry and the remember box.</summary>
    Public Function Encoding(ByVal index As Integer, ByVal remember As Boolean) As Action(Of Form)
        Return Sub(window)
                   Dim dialog As QuickPad.ChooseEncoding = DirectCast(window, QuickPad.ChooseEncoding)
                   dialog.ComboBox1.SelectedIndex = index
                   dialog.RememberCheckbox.Checked = remember
                   dialog.SaveButton.PerformClick()
               End Sub
    End Function

    Public Const SavePrompt As String = "Save Changes to 'Untitled'?"
End Module
