<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorDlg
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
        Me.errorMessageTextBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'errorMessageTextBox
        '
        Me.errorMessageTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.errorMessageTextBox.Location = New System.Drawing.Point(0, 0)
        Me.errorMessageTextBox.Multiline = True
        Me.errorMessageTextBox.Name = "errorMessageTextBox"
        Me.errorMessageTextBox.ReadOnly = True
        Me.errorMessageTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.errorMessageTextBox.Size = New System.Drawing.Size(391, 391)
        Me.errorMessageTextBox.TabIndex = 0
        '
        'ErrorDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 391)
        Me.Controls.Add(Me.errorMessageTextBox)
        Me.Name = "ErrorDlg"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents errorMessageTextBox As System.Windows.Forms.TextBox
End Class
