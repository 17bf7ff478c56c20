Public Class ExportPassword
    Inherits System.Windows.Forms.Form
End Class
