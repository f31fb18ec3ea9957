''' <summary>
''' Dialog that shows an error, setting its title and message text before displaying it modally.
''' </summary>
Public Class ErrorDlg
    Private Sub ErrorDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Public Overloads Sub ShowDialog(ByVal errorMessage As String, ByVal errorTitle As String)
        MyBase.Text = errorTitle
        Me.errorMessageTextBox.Text = errorMessage
        ' Calls the inherited parameterless ShowDialog, which blocks until the dialog closes; its
        ' result is discarded.
        Me.ShowDialog()
    End Sub


End Class
