''' <summary>
''' Declares a class whose body adds no members.
''' </summary>
Public Class ExportPassword

End Class
