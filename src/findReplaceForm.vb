Public Class findReplaceForm
    Inherits System.Windows.Forms.Form
    Friend WithEvents ButtonNext As New System.Windows.Forms.Button
    Friend WithEvents ButtonReplace As New System.Windows.Forms.Button
    Friend WithEvents ButtonReplaceAll As New System.Windows.Forms.Button
    Friend WithEvents MatchCaseCheckbox As New System.Windows.Forms.CheckBox
    Friend WithEvents ReplaceWithLabel As New System.Windows.Forms.Label
    Friend WithEvents FindWhatLabel As New System.Windows.Forms.Label
    Friend WithEvents ButtonCancel As New System.Windows.Forms.Button
End Class
