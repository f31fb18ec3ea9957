Imports TyranntOnlineFClient.TyranntOnlineUserService
Imports TyranntEngine

''' <summary>
''' Sets a new password for the user UserID through the user service, hashed as RegisterControl
''' hashes it.
''' </summary>
Public Class NewPasswordForm

    ''' <summary>
    ''' Declared WithEvents so that _client_ChangePasswordCompleted receives this client's replies.
    ''' </summary>
    Private WithEvents _client As New TyranntUserServiceClient
    ''' <summary>
    ''' These defaults, "" and -1, are what the call sends if the caller never sets Token and
    ''' UserID. Both must be set before OK is pressed.
    ''' </summary>
    Private _token As String = ""
    Private _userID As Integer = -1

    Public WriteOnly Property Token() As String
        Set(ByVal value As String)
            _token = value
        End Set
    End Property

    Public WriteOnly Property UserID() As Integer
        Set(ByVal value As Integer)
            _userID = value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        EnableForm(False)
        ' Only the first box is sent, after passing through tools.EncryptPassword. The repeat box
        ' is used only by CheckForm.
        _client.ChangePasswordAsync(_token, _userID, tools.EncryptPassword(passwordTextBox.Text))
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub passwordTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles passwordTextBox.TextChanged, RepeatPasswordTextBox.TextChanged
        CheckForm()
    End Sub

    Private Sub CheckForm()
        ' The first box must not be empty and both boxes must match exactly. For example, "abc"
        ' and "abc " keep OK disabled.
        If passwordTextBox.Text <> "" And passwordTextBox.Text = RepeatPasswordTextBox.Text Then
            OK_Button.Enabled = True
        Else
            OK_Button.Enabled = False
        End If
    End Sub

    Private Sub _client_ChangePasswordCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineUserService.ChangePasswordCompletedEventArgs) Handles _client.ChangePasswordCompleted
        ' An empty result means success; any other text is the server's error message.
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            ' When the call itself worked, the server's text is shown. Otherwise the exception
            ' message is shown.
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Change Password Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' On failure the form stays open and usable for another try. Success closes it
            ' instead.
            EnableForm(True)
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub EnableForm(ByVal enabled As Boolean)
        passwordTextBox.Enabled = enabled
        RepeatPasswordTextBox.Enabled = enabled
        ' Cancel is left enabled, so the form can be closed while a change is pending.
        If enabled Then CheckForm() Else OK_Button.Enabled = False
    End Sub

End Class
