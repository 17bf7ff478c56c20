<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UploadPasteBin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.PasteBinLabel = New System.Windows.Forms.LinkLabel()
        Me.MakePasteLabel = New System.Windows.Forms.Label()
        Me.ComboItem = New System.Windows.Forms.ComboBox()
        Me.WhenExpire = New System.Windows.Forms.Label()
        Me.ExpireList = New System.Windows.Forms.ComboBox()
        Me.PasteName = New System.Windows.Forms.Label()
        Me.PasteNameBox = New System.Windows.Forms.TextBox()
        Me.AddAccount = New System.Windows.Forms.CheckBox()
        Me.ULabel = New System.Windows.Forms.Label()
        Me.UsernameBox = New System.Windows.Forms.TextBox()
        Me.PLabel = New System.Windows.Forms.Label()
        Me.PasswordBox = New System.Windows.Forms.TextBox()
        Me.UploadButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoEllipsis = True
        Me.TitleLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(9, 9)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(373, 23)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "Upload to PasteBin"
        '
        'PasteBinLabel
        '
        Me.PasteBinLabel.AutoEllipsis = True
        Me.PasteBinLabel.Location = New System.Drawing.Point(12, 219)
        Me.PasteBinLabel.Name = "PasteBinLabel"
        Me.PasteBinLabel.Size = New System.Drawing.Size(184, 17)
        Me.PasteBinLabel.TabIndex = 14
        Me.PasteBinLabel.TabStop = True
        Me.PasteBinLabel.Text = "Visit PasteBin"
        '
        'MakePasteLabel
        '
        Me.MakePasteLabel.Location = New System.Drawing.Point(12, 47)
        Me.MakePasteLabel.Name = "MakePasteLabel"
        Me.MakePasteLabel.Size = New System.Drawing.Size(100, 17)
        Me.MakePasteLabel.TabIndex = 1
        Me.MakePasteLabel.Text = "Make paste:"
        '
        'ComboItem
        '
        Me.ComboItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboItem.FormattingEnabled = True
        Me.ComboItem.Items.AddRange(New Object() {"Public", "Unlisted", "Private"})
        Me.ComboItem.Location = New System.Drawing.Point(118, 44)
        Me.ComboItem.Name = "ComboItem"
        Me.ComboItem.Size = New System.Drawing.Size(150, 21)
        Me.ComboItem.TabIndex = 2
        '
        'WhenExpire
        '
        Me.WhenExpire.Location = New System.Drawing.Point(12, 74)
        Me.WhenExpire.Name = "WhenExpire"
        Me.WhenExpire.Size = New System.Drawing.Size(100, 17)
        Me.WhenExpire.TabIndex = 3
        Me.WhenExpire.Text = "Expires:"
        '
        'ExpireList
        '
        Me.ExpireList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExpireList.FormattingEnabled = True
        Me.ExpireList.Items.AddRange(New Object() {"Never", "10 Minutes", "1 Hour", "1 Day", "1 Month"})
        Me.ExpireList.Location = New System.Drawing.Point(118, 71)
        Me.ExpireList.Name = "ExpireList"
        Me.ExpireList.Size = New System.Drawing.Size(150, 21)
        Me.ExpireList.TabIndex = 4
        '
        'PasteName
        '
        Me.PasteName.Location = New System.Drawing.Point(12, 101)
        Me.PasteName.Name = "PasteName"
        Me.PasteName.Size = New System.Drawing.Size(100, 17)
        Me.PasteName.TabIndex = 5
        Me.PasteName.Text = "Paste name:"
        '
        'PasteNameBox
        '
        Me.PasteNameBox.Location = New System.Drawing.Point(118, 98)
        Me.PasteNameBox.Name = "PasteNameBox"
        Me.PasteNameBox.Size = New System.Drawing.Size(264, 20)
        Me.PasteNameBox.TabIndex = 6
        '
        'AddAccount
        '
        Me.AddAccount.AutoEllipsis = True
        Me.AddAccount.Location = New System.Drawing.Point(12, 128)
        Me.AddAccount.Name = "AddAccount"
        Me.AddAccount.Size = New System.Drawing.Size(370, 20)
        Me.AddAccount.TabIndex = 7
        Me.AddAccount.Text = "Add to my PasteBin account"
        Me.AddAccount.UseVisualStyleBackColor = True
        '
        'ULabel
        '
        Me.ULabel.Location = New System.Drawing.Point(28, 157)
        Me.ULabel.Name = "ULabel"
        Me.ULabel.Size = New System.Drawing.Size(84, 17)
        Me.ULabel.TabIndex = 8
        Me.ULabel.Text = "Username:"
        '
        'UsernameBox
        '
        Me.UsernameBox.Location = New System.Drawing.Point(118, 154)
        Me.UsernameBox.Name = "UsernameBox"
        Me.UsernameBox.Size = New System.Drawing.Size(264, 20)
        Me.UsernameBox.TabIndex = 9
        '
        'PLabel
        '
        Me.PLabel.Location = New System.Drawing.Point(28, 183)
        Me.PLabel.Name = "PLabel"
        Me.PLabel.Size = New System.Drawing.Size(84, 17)
        Me.PLabel.TabIndex = 10
        Me.PLabel.Text = "Password:"
        '
        'PasswordBox
        '
        Me.PasswordBox.Location = New System.Drawing.Point(118, 180)
        Me.PasswordBox.Name = "PasswordBox"
        Me.PasswordBox.Size = New System.Drawing.Size(264, 20)
        Me.PasswordBox.TabIndex = 11
        Me.PasswordBox.UseSystemPasswordChar = True
        '
        'UploadButton
        '
        Me.UploadButton.Location = New System.Drawing.Point(202, 214)
        Me.UploadButton.Name = "UploadButton"
        Me.UploadButton.Size = New System.Drawing.Size(87, 23)
        Me.UploadButton.TabIndex = 12
        Me.UploadButton.Text = "&Upload"
        Me.UploadButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(295, 214)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(87, 23)
        Me.CloseButton.TabIndex = 13
        Me.CloseButton.Text = "&Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'UploadPasteBin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 249)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.UploadButton)
        Me.Controls.Add(Me.PasswordBox)
        Me.Controls.Add(Me.PLabel)
        Me.Controls.Add(Me.UsernameBox)
        Me.Controls.Add(Me.ULabel)
        Me.Controls.Add(Me.AddAccount)
        Me.Controls.Add(Me.PasteNameBox)
        Me.Controls.Add(Me.PasteName)
        Me.Controls.Add(Me.ExpireList)
        Me.Controls.Add(Me.WhenExpire)
        Me.Controls.Add(Me.ComboItem)
        Me.Controls.Add(Me.MakePasteLabel)
        Me.Controls.Add(Me.PasteBinLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UploadPasteBin"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Upload to PasteBin"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents PasteBinLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents MakePasteLabel As System.Windows.Forms.Label
    Friend WithEvents ComboItem As System.Windows.Forms.ComboBox
    Friend WithEvents WhenExpire As System.Windows.Forms.Label
    Friend WithEvents ExpireList As System.Windows.Forms.ComboBox
    Friend WithEvents PasteName As System.Windows.Forms.Label
    Friend WithEvents PasteNameBox As System.Windows.Forms.TextBox
    Friend WithEvents AddAccount As System.Windows.Forms.CheckBox
    Friend WithEvents ULabel As System.Windows.Forms.Label
    Friend WithEvents UsernameBox As System.Windows.Forms.TextBox
    Friend WithEvents PLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordBox As System.Windows.Forms.TextBox
    Friend WithEvents UploadButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
