Public Class UploadPasteBin
    Inherits System.Windows.Forms.Form
    Friend WithEvents TitleLabel As New System.Windows.Forms.Label
    Friend WithEvents PasteBinLabel As New System.Windows.Forms.LinkLabel
    Friend WithEvents ULabel As New System.Windows.Forms.Label
    Friend WithEvents PLabel As New System.Windows.Forms.Label
    Friend WithEvents AddAccount As New System.Windows.Forms.CheckBox
    Friend WithEvents MakePasteLabel As New System.Windows.Forms.Label
    Friend WithEvents PasteName As New System.Windows.Forms.Label
    Friend WithEvents UploadButton As New System.Windows.Forms.Button
    Friend WithEvents CloseButton As New System.Windows.Forms.Button
    Friend WithEvents WhenExpire As New System.Windows.Forms.Label
    Friend WithEvents ComboItem As New System.Windows.Forms.ComboBox
    Friend WithEvents ExpireList As New System.Windows.Forms.ComboBox
End Class
