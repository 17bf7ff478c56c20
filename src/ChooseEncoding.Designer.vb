<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChooseEncoding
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
        Me.EncodingLabel = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.RememberCheckbox = New System.Windows.Forms.CheckBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.RecommendLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'EncodingLabel
        '
        Me.EncodingLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EncodingLabel.Location = New System.Drawing.Point(9, 9)
        Me.EncodingLabel.Name = "EncodingLabel"
        Me.EncodingLabel.Size = New System.Drawing.Size(145, 17)
        Me.EncodingLabel.TabIndex = 0
        Me.EncodingLabel.Text = "&Encoding:"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"ANSI", "Unicode", "Unicode big endian", "UTF-8"})
        Me.ComboBox1.Location = New System.Drawing.Point(12, 29)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(320, 23)
        Me.ComboBox1.TabIndex = 1
        '
        'RememberCheckbox
        '
        Me.RememberCheckbox.AutoEllipsis = True
        Me.RememberCheckbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RememberCheckbox.Location = New System.Drawing.Point(12, 58)
        Me.RememberCheckbox.Name = "RememberCheckbox"
        Me.RememberCheckbox.Size = New System.Drawing.Size(215, 20)
        Me.RememberCheckbox.TabIndex = 2
        Me.RememberCheckbox.Text = "&Remember next time"
        Me.RememberCheckbox.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(233, 56)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(99, 23)
        Me.SaveButton.TabIndex = 3
        Me.SaveButton.Text = "&Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'RecommendLabel
        '
        Me.RecommendLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecommendLabel.Location = New System.Drawing.Point(160, 13)
        Me.RecommendLabel.Name = "RecommendLabel"
        Me.RecommendLabel.Size = New System.Drawing.Size(172, 13)
        Me.RecommendLabel.TabIndex = 4
        Me.RecommendLabel.Text = "*ANSI Recommended"
        Me.RecommendLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChooseEncoding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 89)
        Me.Controls.Add(Me.RecommendLabel)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.RememberCheckbox)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.EncodingLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChooseEncoding"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Choose Encoding - QuickPad"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EncodingLabel As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents RememberCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents RecommendLabel As System.Windows.Forms.Label
End Class
