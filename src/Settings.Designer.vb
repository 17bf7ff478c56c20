<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BackcolorLabel = New System.Windows.Forms.Label()
        Me.BackcolorButton = New System.Windows.Forms.Button()
        Me.TextcolorLabel = New System.Windows.Forms.Label()
        Me.TextcolorButton = New System.Windows.Forms.Button()
        Me.FontLabel = New System.Windows.Forms.Label()
        Me.FontButton = New System.Windows.Forms.Button()
        Me.GroupBoxPreview = New System.Windows.Forms.GroupBox()
        Me.ExamplePreview = New System.Windows.Forms.Label()
        Me.ChkBox = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LanguageFileLabel = New System.Windows.Forms.Label()
        Me.LanguageFileTextBox = New System.Windows.Forms.TextBox()
        Me.ChangeButton = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.DownloadLanguageLabel = New System.Windows.Forms.LinkLabel()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBoxPreview.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(360, 268)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BackcolorLabel)
        Me.TabPage1.Controls.Add(Me.BackcolorButton)
        Me.TabPage1.Controls.Add(Me.TextcolorLabel)
        Me.TabPage1.Controls.Add(Me.TextcolorButton)
        Me.TabPage1.Controls.Add(Me.FontLabel)
        Me.TabPage1.Controls.Add(Me.FontButton)
        Me.TabPage1.Controls.Add(Me.GroupBoxPreview)
        Me.TabPage1.Controls.Add(Me.ChkBox)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(352, 242)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BackcolorLabel
        '
        Me.BackcolorLabel.Location = New System.Drawing.Point(6, 15)
        Me.BackcolorLabel.Name = "BackcolorLabel"
        Me.BackcolorLabel.Size = New System.Drawing.Size(130, 13)
        Me.BackcolorLabel.TabIndex = 0
        Me.BackcolorLabel.Text = "Back colour:"
        '
        'BackcolorButton
        '
        Me.BackcolorButton.Location = New System.Drawing.Point(142, 10)
        Me.BackcolorButton.Name = "BackcolorButton"
        Me.BackcolorButton.Size = New System.Drawing.Size(60, 23)
        Me.BackcolorButton.TabIndex = 1
        Me.BackcolorButton.UseVisualStyleBackColor = False
        '
        'TextcolorLabel
        '
        Me.TextcolorLabel.Location = New System.Drawing.Point(6, 44)
        Me.TextcolorLabel.Name = "TextcolorLabel"
        Me.TextcolorLabel.Size = New System.Drawing.Size(130, 13)
        Me.TextcolorLabel.TabIndex = 2
        Me.TextcolorLabel.Text = "Text colour:"
        '
        'TextcolorButton
        '
        Me.TextcolorButton.Location = New System.Drawing.Point(142, 39)
        Me.TextcolorButton.Name = "TextcolorButton"
        Me.TextcolorButton.Size = New System.Drawing.Size(60, 23)
        Me.TextcolorButton.TabIndex = 3
        Me.TextcolorButton.UseVisualStyleBackColor = False
        '
        'FontLabel
        '
        Me.FontLabel.Location = New System.Drawing.Point(6, 73)
        Me.FontLabel.Name = "FontLabel"
        Me.FontLabel.Size = New System.Drawing.Size(130, 13)
        Me.FontLabel.TabIndex = 4
        Me.FontLabel.Text = "Font:"
        '
        'FontButton
        '
        Me.FontButton.AutoEllipsis = True
        Me.FontButton.Location = New System.Drawing.Point(142, 68)
        Me.FontButton.Name = "FontButton"
        Me.FontButton.Size = New System.Drawing.Size(200, 23)
        Me.FontButton.TabIndex = 5
        Me.FontButton.UseVisualStyleBackColor = True
        '
        'GroupBoxPreview
        '
        Me.GroupBoxPreview.Controls.Add(Me.ExamplePreview)
        Me.GroupBoxPreview.Location = New System.Drawing.Point(6, 100)
        Me.GroupBoxPreview.Name = "GroupBoxPreview"
        Me.GroupBoxPreview.Size = New System.Drawing.Size(336, 100)
        Me.GroupBoxPreview.TabIndex = 6
        Me.GroupBoxPreview.TabStop = False
        Me.GroupBoxPreview.Text = "Preview"
        '
        'ExamplePreview
        '
        Me.ExamplePreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ExamplePreview.Location = New System.Drawing.Point(9, 19)
        Me.ExamplePreview.Name = "ExamplePreview"
        Me.ExamplePreview.Size = New System.Drawing.Size(318, 70)
        Me.ExamplePreview.TabIndex = 0
        Me.ExamplePreview.Text = "Example text"
        Me.ExamplePreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkBox
        '
        Me.ChkBox.AutoEllipsis = True
        Me.ChkBox.Location = New System.Drawing.Point(6, 210)
        Me.ChkBox.Name = "ChkBox"
        Me.ChkBox.Size = New System.Drawing.Size(336, 20)
        Me.ChkBox.TabIndex = 7
        Me.ChkBox.Text = "Remember the encoding I choose when saving"
        Me.ChkBox.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LanguageFileLabel)
        Me.TabPage2.Controls.Add(Me.LanguageFileTextBox)
        Me.TabPage2.Controls.Add(Me.ChangeButton)
        Me.TabPage2.Controls.Add(Me.ClearButton)
        Me.TabPage2.Controls.Add(Me.DownloadLanguageLabel)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(352, 242)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Language"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LanguageFileLabel
        '
        Me.LanguageFileLabel.Location = New System.Drawing.Point(6, 15)
        Me.LanguageFileLabel.Name = "LanguageFileLabel"
        Me.LanguageFileLabel.Size = New System.Drawing.Size(90, 13)
        Me.LanguageFileLabel.TabIndex = 0
        Me.LanguageFileLabel.Text = "Language file:"
        '
        'LanguageFileTextBox
        '
        Me.LanguageFileTextBox.Location = New System.Drawing.Point(102, 12)
        Me.LanguageFileTextBox.Name = "LanguageFileTextBox"
        Me.LanguageFileTextBox.ReadOnly = True
        Me.LanguageFileTextBox.Size = New System.Drawing.Size(240, 20)
        Me.LanguageFileTextBox.TabIndex = 1
        '
        'ChangeButton
        '
        Me.ChangeButton.Location = New System.Drawing.Point(162, 38)
        Me.ChangeButton.Name = "ChangeButton"
        Me.ChangeButton.Size = New System.Drawing.Size(87, 23)
        Me.ChangeButton.TabIndex = 2
        Me.ChangeButton.Text = "C&hange..."
        Me.ChangeButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(255, 38)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(87, 23)
        Me.ClearButton.TabIndex = 3
        Me.ClearButton.Text = "Cl&ear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'DownloadLanguageLabel
        '
        Me.DownloadLanguageLabel.Location = New System.Drawing.Point(6, 72)
        Me.DownloadLanguageLabel.Name = "DownloadLanguageLabel"
        Me.DownloadLanguageLabel.Size = New System.Drawing.Size(336, 13)
        Me.DownloadLanguageLabel.TabIndex = 4
        Me.DownloadLanguageLabel.TabStop = True
        Me.DownloadLanguageLabel.Text = "Download a language file..."
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(111, 289)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(83, 23)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "&Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(200, 289)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(83, 23)
        Me.CloseButton.TabIndex = 2
        Me.CloseButton.Text = "&Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(289, 289)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(83, 23)
        Me.ResetButton.TabIndex = 3
        Me.ResetButton.Text = "&Reset"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Language files (*.ini)|*.ini"
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 324)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings - QuickPad"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBoxPreview.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents BackcolorLabel As System.Windows.Forms.Label
    Friend WithEvents BackcolorButton As System.Windows.Forms.Button
    Friend WithEvents TextcolorLabel As System.Windows.Forms.Label
    Friend WithEvents TextcolorButton As System.Windows.Forms.Button
    Friend WithEvents FontLabel As System.Windows.Forms.Label
    Friend WithEvents FontButton As System.Windows.Forms.Button
    Friend WithEvents GroupBoxPreview As System.Windows.Forms.GroupBox
    Friend WithEvents ExamplePreview As System.Windows.Forms.Label
    Friend WithEvents ChkBox As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LanguageFileLabel As System.Windows.Forms.Label
    Friend WithEvents LanguageFileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ChangeButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents DownloadLanguageLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
