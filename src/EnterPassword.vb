Public Class EnterPassword
    Inherits System.Windows.Forms.Form
End Class
