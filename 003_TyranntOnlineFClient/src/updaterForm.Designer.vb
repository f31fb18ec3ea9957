<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class updaterForm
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
        Me.actionLabel = New System.Windows.Forms.Label
        Me.exitButton = New System.Windows.Forms.Button
        Me.totalProgressBar = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'actionLabel
        '
        Me.actionLabel.AllowDrop = True
        Me.actionLabel.Location = New System.Drawing.Point(12, 9)
        Me.actionLabel.Name = "actionLabel"
        Me.actionLabel.Size = New System.Drawing.Size(266, 23)
        Me.actionLabel.TabIndex = 1
        Me.actionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'exitButton
        '
        Me.exitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.exitButton.Location = New System.Drawing.Point(203, 71)
        Me.exitButton.Name = "exitButton"
        Me.exitButton.Size = New System.Drawing.Size(75, 23)
        Me.exitButton.TabIndex = 2
        Me.exitButton.Text = "Cancel"
        Me.exitButton.UseVisualStyleBackColor = True
        '
        'totalProgressBar
        '
        Me.totalProgressBar.Location = New System.Drawing.Point(12, 35)
        Me.totalProgressBar.Name = "totalProgressBar"
        Me.totalProgressBar.Size = New System.Drawing.Size(266, 30)
        Me.totalProgressBar.TabIndex = 3
        '
        'updaterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 100)
        Me.Controls.Add(Me.totalProgressBar)
        Me.Controls.Add(Me.exitButton)
        Me.Controls.Add(Me.actionLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "updaterForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Downloading Updater"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents actionLabel As System.Windows.Forms.Label
    Friend WithEvents exitButton As System.Windows.Forms.Button
    Friend WithEvents totalProgressBar As System.Windows.Forms.ProgressBar
End Class
