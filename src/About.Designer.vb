<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Me.AboutLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.VersionValue = New System.Windows.Forms.Label()
        Me.PublisherLabel = New System.Windows.Forms.Label()
        Me.PublisherValue = New System.Windows.Forms.Label()
        Me.BuildCountLabel = New System.Windows.Forms.Label()
        Me.BuildValue = New System.Windows.Forms.Label()
        Me.CheckforupdatesButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'AboutLabel
        '
        Me.AboutLabel.Location = New System.Drawing.Point(12, 12)
        Me.AboutLabel.Name = "AboutLabel"
        Me.AboutLabel.Size = New System.Drawing.Size(300, 30)
        Me.AboutLabel.TabIndex = 0
        Me.AboutLabel.Text = "QuickPad is a simple text editor."
        '
        'VersionLabel
        '
        Me.VersionLabel.Location = New System.Drawing.Point(12, 50)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(80, 13)
        Me.VersionLabel.TabIndex = 1
        Me.VersionLabel.Text = "Version:"
        '
        'VersionValue
        '
        Me.VersionValue.Location = New System.Drawing.Point(98, 50)
        Me.VersionValue.Name = "VersionValue"
        Me.VersionValue.Size = New System.Drawing.Size(214, 13)
        Me.VersionValue.TabIndex = 2
        '
        'PublisherLabel
        '
        Me.PublisherLabel.Location = New System.Drawing.Point(12, 70)
        Me.PublisherLabel.Name = "PublisherLabel"
        Me.PublisherLabel.Size = New System.Drawing.Size(80, 13)
        Me.PublisherLabel.TabIndex = 3
        Me.PublisherLabel.Text = "Publisher:"
        '
        'PublisherValue
        '
        Me.PublisherValue.Location = New System.Drawing.Point(98, 70)
        Me.PublisherValue.Name = "PublisherValue"
        Me.PublisherValue.Size = New System.Drawing.Size(214, 13)
        Me.PublisherValue.TabIndex = 4
        '
        'BuildCountLabel
        '
        Me.BuildCountLabel.Location = New System.Drawing.Point(12, 90)
        Me.BuildCountLabel.Name = "BuildCountLabel"
        Me.BuildCountLabel.Size = New System.Drawing.Size(80, 13)
        Me.BuildCountLabel.TabIndex = 5
        Me.BuildCountLabel.Text = "Build:"
        '
        'BuildValue
        '
        Me.BuildValue.Location = New System.Drawing.Point(98, 90)
        Me.BuildValue.Name = "BuildValue"
        Me.BuildValue.Size = New System.Drawing.Size(214, 13)
        Me.BuildValue.TabIndex = 6
        '
        'CheckforupdatesButton
        '
        Me.CheckforupdatesButton.Location = New System.Drawing.Point(12, 120)
        Me.CheckforupdatesButton.Name = "CheckforupdatesButton"
        Me.CheckforupdatesButton.Size = New System.Drawing.Size(130, 23)
        Me.CheckforupdatesButton.TabIndex = 8
        Me.CheckforupdatesButton.Text = "Check for &updates"
        Me.CheckforupdatesButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(237, 120)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 7
        Me.CloseButton.Text = "&Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'About
        '
        Me.AcceptButton = Me.CloseButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(324, 155)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.CheckforupdatesButton)
        Me.Controls.Add(Me.BuildValue)
        Me.Controls.Add(Me.BuildCountLabel)
        Me.Controls.Add(Me.PublisherValue)
        Me.Controls.Add(Me.PublisherLabel)
        Me.Controls.Add(Me.VersionValue)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.AboutLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About QuickPad"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AboutLabel As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents VersionValue As System.Windows.Forms.Label
    Friend WithEvents PublisherLabel As System.Windows.Forms.Label
    Friend WithEvents PublisherValue As System.Windows.Forms.Label
    Friend WithEvents BuildCountLabel As System.Windows.Forms.Label
    Friend WithEvents BuildValue As System.Windows.Forms.Label
    Friend WithEvents CheckforupdatesButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
