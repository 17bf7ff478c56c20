Public Class About
    Inherits System.Windows.Forms.Form
    Friend WithEvents AboutLabel As New System.Windows.Forms.Label
    Friend WithEvents VersionLabel As New System.Windows.Forms.Label
    Friend WithEvents PublisherLabel As New System.Windows.Forms.Label
    Friend WithEvents BuildCountLabel As New System.Windows.Forms.Label
    Friend WithEvents CloseButton As New System.Windows.Forms.Button
    Friend WithEvents CheckforupdatesButton As New System.Windows.Forms.Button
End Class
