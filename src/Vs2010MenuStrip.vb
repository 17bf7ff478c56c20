Namespace Controls
    ''' <summary>
    ''' The main menu bar. Its look comes from the Vs2010MenuStripRenderer the designer gives it.
    ''' </summary>
    Public Class Vs2010MenuStrip
        Inherits MenuStrip
    End Class
End Namespace
