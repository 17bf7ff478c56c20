''' <summary>
''' Form1_Load shows this as a dialog when an opened file's extension is a bare dot.
''' </summary>
Public Class EnterPassword

End Class
