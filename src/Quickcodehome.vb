Public Class Quickcodehome
    Inherits System.Windows.Forms.Form
End Class
