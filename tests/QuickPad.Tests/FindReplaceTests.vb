''' <summary>Edit > Find/Replace on the editor's text.</summary>
Public Class FindReplaceTests

    ''' <summary>
    ''' My.Forms returns the project's default instance of the find form, so each call reaches the
    ''' same window while it is not disposed.
    ''' </summary>
    Private Shared Function Finder() As QuickPad.findReplaceForm
        Return QuickPad.My.MyProject.Forms.findReplaceForm
    End Function

    <Fact>
    Public Sub FindsReplacesAndReopensAfterCancel()
        Dim f = Fresh()
        Ui.Run(Sub()
                   f.TextBox1.Text = "Cat cat CAT dog"
                   f.Modified = False
                   ' The caret is put at position 0 so the first search starts from the beginning
                   ' of the text.
                   f.TextBox1.Select(0, 0)
               End Sub)
        Threading.Thread.Sleep(300)
        Ui.Run(Sub()
                   f.FindMenu.PerformClick()
                   Dim find = Finder()
                   find.FindTextBox.Text = "cat"
                   find.ReplaceTextBox.Text = "cow"
                   find.ButtonNext.PerformClick()
                   ' Without Match Case, "cat" first matches "Cat" at index 0.
                   Assert.Equal(0, f.TextBox1.SelectionStart)
                   find.ButtonReplace.PerformClick()
                   Assert.Equal("cow cat CAT dog", f.TextBox1.Text)
                   ' Replace turns "Cat" into "cow" and then selects the next match: "cat" at
                   ' index 4, length 3.
                   Assert.Equal(4, f.TextBox1.SelectionStart)
                   Assert.Equal(3, f.TextBox1.SelectionLength)
                   find.ButtonReplaceAll.PerformClick()
                   ' Replace All turns the remaining "cat" and "CAT" into "cow" regardless of
                   ' case.
                   Assert.Equal("cow cow cow dog", f.TextBox1.Text)
                   Assert.True(f.Modified)
                   find.ButtonCancel.PerformClick()
                   Assert.False(find.Visible)
                   f.FindItem.PerformClick()
                   Assert.True(Finder().Visible)
                   Finder().ButtonCancel.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub MatchCaseSkipsOtherCasesAndAnAbsentTextIsReported()
        Dim f = Fresh()
        Dim message As String = Nothing
        Ui.Run(Sub()
                   f.TextBox1.Text = "Cat cat"
                   f.TextBox1.Select(0, 0)
               End Sub)
        Threading.Thread.Sleep(300)
        Ui.Run(Sub()
                   f.FindMenu.PerformClick()
                   Finder().FindTextBox.Text = "cat"
                   Finder().MatchCaseCheckbox.Checked = True
                   Finder().ButtonNext.PerformClick()
                   ' With Match Case ticked, "Cat" at 0 is skipped and the lowercase "cat" at 4 is
                   ' selected.
                   Assert.Equal(4, f.TextBox1.SelectionStart)
               End Sub)
        Ui.Expect("QuickPad", Sub(box)
                                  message = Ui.MessageText(box)
                                  box.Close()
                              End Sub)
        Ui.Run(Sub()
                   Finder().FindTextBox.Text = "Dog"
                   Finder().ButtonReplaceAll.PerformClick()
               End Sub)
        Ui.Settle()
        Assert.Equal("Cannot find ""Dog"".", message)
        Ui.Run(Sub()
                   Assert.Equal("Cat cat", f.TextBox1.Text)
                   ' Unticking Match Case again stops the option carrying over to later tests that
                   ' reuse the same form.
                   Finder().MatchCaseCheckbox.Checked = False
                   Finder().ButtonCancel.PerformClick()
               End Sub)
    End Sub
End Class
