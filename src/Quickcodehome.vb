Public Class Quickcodehome

End Class
