<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class selectGuildForm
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
        Me.SelectGuildGroupBox = New System.Windows.Forms.GroupBox
        Me.classDescriptionTextBox = New System.Windows.Forms.TextBox
        Me.guildDescriptionTextBox = New System.Windows.Forms.TextBox
        Me.classNameTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.guildNameComboBox = New System.Windows.Forms.ComboBox
        Me.nextButton = New System.Windows.Forms.Button
        Me.canceledButton = New System.Windows.Forms.Button
        Me.SelectGuildGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'SelectGuildGroupBox
        '
        Me.SelectGuildGroupBox.Controls.Add(Me.classDescriptionTextBox)
        Me.SelectGuildGroupBox.Controls.Add(Me.guildDescriptionTextBox)
        Me.SelectGuildGroupBox.Controls.Add(Me.classNameTextBox)
        Me.SelectGuildGroupBox.Controls.Add(Me.Label2)
        Me.SelectGuildGroupBox.Controls.Add(Me.Label1)
        Me.SelectGuildGroupBox.Controls.Add(Me.guildNameComboBox)
        Me.SelectGuildGroupBox.Location = New System.Drawing.Point(12, 12)
        Me.SelectGuildGroupBox.Name = "SelectGuildGroupBox"
        Me.SelectGuildGroupBox.Size = New System.Drawing.Size(411, 139)
        Me.SelectGuildGroupBox.TabIndex = 1
        Me.SelectGuildGroupBox.TabStop = False
        Me.SelectGuildGroupBox.Text = "Select Guild"
        '
        'classDescriptionTextBox
        '
        Me.classDescriptionTextBox.Location = New System.Drawing.Point(205, 46)
        Me.classDescriptionTextBox.Multiline = True
        Me.classDescriptionTextBox.Name = "classDescriptionTextBox"
        Me.classDescriptionTextBox.ReadOnly = True
        Me.classDescriptionTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.classDescriptionTextBox.Size = New System.Drawing.Size(195, 87)
        Me.classDescriptionTextBox.TabIndex = 5
        '
        'guildDescriptionTextBox
        '
        Me.guildDescriptionTextBox.Location = New System.Drawing.Point(6, 46)
        Me.guildDescriptionTextBox.Multiline = True
        Me.guildDescriptionTextBox.Name = "guildDescriptionTextBox"
        Me.guildDescriptionTextBox.ReadOnly = True
        Me.guildDescriptionTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.guildDescriptionTextBox.Size = New System.Drawing.Size(195, 87)
        Me.guildDescriptionTextBox.TabIndex = 4
        '
        'classNameTextBox
        '
        Me.classNameTextBox.Location = New System.Drawing.Point(245, 20)
        Me.classNameTextBox.Name = "classNameTextBox"
        Me.classNameTextBox.ReadOnly = True
        Me.classNameTextBox.Size = New System.Drawing.Size(155, 20)
        Me.classNameTextBox.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Guild"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(207, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Class"
        '
        'guildNameComboBox
        '
        Me.guildNameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.guildNameComboBox.FormattingEnabled = True
        Me.guildNameComboBox.Location = New System.Drawing.Point(43, 19)
        Me.guildNameComboBox.Name = "guildNameComboBox"
        Me.guildNameComboBox.Size = New System.Drawing.Size(158, 21)
        Me.guildNameComboBox.TabIndex = 0
        '
        'nextButton
        '
        Me.nextButton.Location = New System.Drawing.Point(217, 157)
        Me.nextButton.Name = "nextButton"
        Me.nextButton.Size = New System.Drawing.Size(206, 23)
        Me.nextButton.TabIndex = 2
        Me.nextButton.Text = "Next"
        Me.nextButton.UseVisualStyleBackColor = True
        '
        'canceledButton
        '
        Me.canceledButton.Location = New System.Drawing.Point(12, 157)
        Me.canceledButton.Name = "canceledButton"
        Me.canceledButton.Size = New System.Drawing.Size(75, 23)
        Me.canceledButton.TabIndex = 3
        Me.canceledButton.Text = "Cancel"
        Me.canceledButton.UseVisualStyleBackColor = True
        '
        'selectGuildForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 186)
        Me.Controls.Add(Me.canceledButton)
        Me.Controls.Add(Me.nextButton)
        Me.Controls.Add(Me.SelectGuildGroupBox)
        Me.Name = "selectGuildForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "selectGuild"
        Me.SelectGuildGroupBox.ResumeLayout(False)
        Me.SelectGuildGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SelectGuildGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents classDescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents guildDescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents classNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents guildNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents nextButton As System.Windows.Forms.Button
    Friend WithEvents canceledButton As System.Windows.Forms.Button
End Class
