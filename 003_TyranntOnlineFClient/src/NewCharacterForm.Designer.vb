<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewCharacterForm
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.newCharactersNameTextBox = New System.Windows.Forms.TextBox
        Me.newCharacterStartButton = New System.Windows.Forms.Button
        Me.newCharacterCancelButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'newCharactersNameTextBox
        '
        Me.newCharactersNameTextBox.Location = New System.Drawing.Point(57, 10)
        Me.newCharactersNameTextBox.Name = "newCharactersNameTextBox"
        Me.newCharactersNameTextBox.Size = New System.Drawing.Size(215, 20)
        Me.newCharactersNameTextBox.TabIndex = 1
        '
        'newCharacterStartButton
        '
        Me.newCharacterStartButton.Location = New System.Drawing.Point(93, 36)
        Me.newCharacterStartButton.Name = "newCharacterStartButton"
        Me.newCharacterStartButton.Size = New System.Drawing.Size(179, 23)
        Me.newCharacterStartButton.TabIndex = 2
        Me.newCharacterStartButton.Text = "Start"
        Me.newCharacterStartButton.UseVisualStyleBackColor = True
        '
        'newCharacterCancelButton
        '
        Me.newCharacterCancelButton.Location = New System.Drawing.Point(12, 36)
        Me.newCharacterCancelButton.Name = "newCharacterCancelButton"
        Me.newCharacterCancelButton.Size = New System.Drawing.Size(75, 23)
        Me.newCharacterCancelButton.TabIndex = 3
        Me.newCharacterCancelButton.Text = "Cancel"
        Me.newCharacterCancelButton.UseVisualStyleBackColor = True
        '
        'NewCharacterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 68)
        Me.Controls.Add(Me.newCharacterCancelButton)
        Me.Controls.Add(Me.newCharacterStartButton)
        Me.Controls.Add(Me.newCharactersNameTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Name = "NewCharacterForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select your Characters Name"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents newCharactersNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents newCharacterStartButton As System.Windows.Forms.Button
    Friend WithEvents newCharacterCancelButton As System.Windows.Forms.Button
End Class
