''' <summary>Printing through the PDF printer that stands in for a real one.</summary>
Public Class PrintTests

    ''' <summary>The PDF the printer writes into outbox after before was listed.</summary>
    Private Shared Function Printed(ByVal outbox As String, ByVal before As String()) As String
        ' Printing has 60 seconds to produce a PDF before the test fails.
        Dim deadline As Date = Now.AddSeconds(60)
        Do
            ' The new PDF is the first one in the outbox that was not in the listing taken before
            ' the job.
            Dim made As String = Directory.GetFiles(outbox, "*.pdf").Except(before).FirstOrDefault()
            If made IsNot Nothing Then
                ' The extra second gives the printer time to finish writing the file before
                ' pdfinfo and pdftotext read it.
                Threading.Thread.Sleep(1000)
                ' The path is returned in quotes because it is passed inside a command-line
                ' argument string.
                Return """" & made & """"
            End If
            If Now > deadline Then Throw New Exception("No PDF in " & outbox)
            Threading.Thread.Sleep(500)
        Loop
    End Function

    <Fact>
    Public Sub ALongTextPrintsOnSeveralPagesEachTimeFromTheStart()
        Dim f = Fresh()
        Dim outbox As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Directory.CreateDirectory(outbox)
        Ui.Run(Sub() f.TextBox1.Text = String.Join(vbCrLf, Enumerable.Range(1, 150).Select(Function(i) "Line " & i)))
        Dim pages As New List(Of String), firstLine As String = Nothing
        For job As Integer = 1 To 2
            Dim before As String() = Directory.GetFiles(outbox, "*.pdf")
            Ui.Expect("Print", Press("OK"))
            Ui.Run(Sub() f.PrintItem.PerformClick())
            Ui.Settle()
            Dim pdf As String = Printed(outbox, before)
            pages.Add(Desktop.Tool("pdfinfo", pdf).Split(ControlChars.Lf).First(Function(l) l.StartsWith("Pages:")))
            firstLine = Desktop.Tool("pdftotext", "-l 1 " & pdf & " -").Split(ControlChars.Lf)(0)
        Next
        Assert.NotEqual("Pages:           1", pages(0))
        Assert.Equal(pages(0), pages(1))
        Assert.Equal("Line 1", firstLine)
    End Sub
End Class
