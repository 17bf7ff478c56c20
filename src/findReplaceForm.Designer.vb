<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class findReplaceForm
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
        Me.FindWhatLabel = New System.Windows.Forms.Label()
        Me.FindTextBox = New System.Windows.Forms.TextBox()
        Me.ReplaceWithLabel = New System.Windows.Forms.Label()
        Me.ReplaceTextBox = New System.Windows.Forms.TextBox()
        Me.MatchCaseCheckbox = New System.Windows.Forms.CheckBox()
        Me.ButtonNext = New System.Windows.Forms.Button()
        Me.ButtonReplace = New System.Windows.Forms.Button()
        Me.ButtonReplaceAll = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'FindWhatLabel
        '
        Me.FindWhatLabel.Location = New System.Drawing.Point(9, 12)
        Me.FindWhatLabel.Name = "FindWhatLabel"
        Me.FindWhatLabel.Size = New System.Drawing.Size(85, 13)
        Me.FindWhatLabel.TabIndex = 0
        Me.FindWhatLabel.Text = "Fi&nd what:"
        '
        'FindTextBox
        '
        Me.FindTextBox.Location = New System.Drawing.Point(97, 9)
        Me.FindTextBox.Name = "FindTextBox"
        Me.FindTextBox.Size = New System.Drawing.Size(200, 20)
        Me.FindTextBox.TabIndex = 1
        '
        'ReplaceWithLabel
        '
        Me.ReplaceWithLabel.Location = New System.Drawing.Point(9, 41)
        Me.ReplaceWithLabel.Name = "ReplaceWithLabel"
        Me.ReplaceWithLabel.Size = New System.Drawing.Size(85, 13)
        Me.ReplaceWithLabel.TabIndex = 2
        Me.ReplaceWithLabel.Text = "Re&place with:"
        '
        'ReplaceTextBox
        '
        Me.ReplaceTextBox.Location = New System.Drawing.Point(97, 38)
        Me.ReplaceTextBox.Name = "ReplaceTextBox"
        Me.ReplaceTextBox.Size = New System.Drawing.Size(200, 20)
        Me.ReplaceTextBox.TabIndex = 3
        '
        'MatchCaseCheckbox
        '
        Me.MatchCaseCheckbox.Location = New System.Drawing.Point(12, 96)
        Me.MatchCaseCheckbox.Name = "MatchCaseCheckbox"
        Me.MatchCaseCheckbox.Size = New System.Drawing.Size(150, 20)
        Me.MatchCaseCheckbox.TabIndex = 4
        Me.MatchCaseCheckbox.Text = "Match &case"
        Me.MatchCaseCheckbox.UseVisualStyleBackColor = True
        '
        'ButtonNext
        '
        Me.ButtonNext.Location = New System.Drawing.Point(309, 7)
        Me.ButtonNext.Name = "ButtonNext"
        Me.ButtonNext.Size = New System.Drawing.Size(95, 23)
        Me.ButtonNext.TabIndex = 5
        Me.ButtonNext.Text = "Find &next"
        Me.ButtonNext.UseVisualStyleBackColor = True
        '
        'ButtonReplace
        '
        Me.ButtonReplace.Location = New System.Drawing.Point(309, 36)
        Me.ButtonReplace.Name = "ButtonReplace"
        Me.ButtonReplace.Size = New System.Drawing.Size(95, 23)
        Me.ButtonReplace.TabIndex = 6
        Me.ButtonReplace.Text = "&Replace"
        Me.ButtonReplace.UseVisualStyleBackColor = True
        '
        'ButtonReplaceAll
        '
        Me.ButtonReplaceAll.Location = New System.Drawing.Point(309, 65)
        Me.ButtonReplaceAll.Name = "ButtonReplaceAll"
        Me.ButtonReplaceAll.Size = New System.Drawing.Size(95, 23)
        Me.ButtonReplaceAll.TabIndex = 7
        Me.ButtonReplaceAll.Text = "Replace &all"
        Me.ButtonReplaceAll.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(309, 94)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(95, 23)
        Me.ButtonCancel.TabIndex = 8
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'findReplaceForm
        '
        Me.AcceptButton = Me.ButtonNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(416, 128)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonReplaceAll)
        Me.Controls.Add(Me.ButtonReplace)
        Me.Controls.Add(Me.ButtonNext)
        Me.Controls.Add(Me.MatchCaseCheckbox)
        Me.Controls.Add(Me.ReplaceTextBox)
        Me.Controls.Add(Me.ReplaceWithLabel)
        Me.Controls.Add(Me.FindTextBox)
        Me.Controls.Add(Me.FindWhatLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "findReplaceForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Find and Replace"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FindWhatLabel As System.Windows.Forms.Label
    Friend WithEvents FindTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReplaceWithLabel As System.Windows.Forms.Label
    Friend WithEvents ReplaceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MatchCaseCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
    Friend WithEvents ButtonReplace As System.Windows.Forms.Button
    Friend WithEvents ButtonReplaceAll As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
