' Shows a registration dialog that checks its fields as the user types, sends the details to the
' user service asynchronously, and turns the reply into either an error shown on the form or a
' closed dialog with result OK. Every text change runs CheckForm, which alone decides whether OK
' is enabled. Pressing OK locks the inputs and starts RegisterAsync. The completion handler stores
' the returned token. A reply beginning "[#]" unlocks the form again. Any other reply closes the
' dialog, and the token's alias, group and string are then read through the read-only properties.
Imports TyranntOnlineFClient.TyranntOnlineUserService
Imports TyranntEngine

Public Class RegisterControl

    Private WithEvents _client As New TyranntUserServiceClient
    Private _token As New TokenType

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        EnableForm(False)

        ' Clears any yellow conflict marking left by an earlier "userexists" or "emailexists"
        ' reply.
        usernameTextBox.BackColor = Color.White
        emailTextBox.BackColor = Color.White

        Dim registerCredentials As New RegisterType
        registerCredentials.Username = usernameTextBox.Text
        registerCredentials.UserAlias = aliasTextBox.Text
        registerCredentials.Password = tools.EncryptPassword(passwordTextBox.Text)
        registerCredentials.Email = emailTextBox.Text

        ' Clearing these boxes fires their TextChanged handlers. CheckForm then sees empty
        ' password fields and disables OK, which prevents a second submit while the request is
        ' pending.
        passwordTextBox.Text = ""
        RepeatPasswordTextBox.Text = ""
        _client.RegisterAsync(registerCredentials)
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub usernameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usernameTextBox.TextChanged
        CheckForm()
    End Sub

    Private Sub aliasTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aliasTextBox.TextChanged
        CheckForm()
    End Sub

    Private Sub passwordTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles passwordTextBox.TextChanged
        CheckForm()
    End Sub

    Private Sub RepeatPasswordTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepeatPasswordTextBox.TextChanged
        CheckForm()
    End Sub

    Private Sub emailTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles emailTextBox.TextChanged
        CheckForm()
    End Sub

    Private Sub CheckForm()
        Dim validForm As Boolean = True

        ' A single empty field makes the form invalid, even if every other check passes.
        If usernameTextBox.Text = "" Or passwordTextBox.Text = "" Or RepeatPasswordTextBox.Text = "" Or aliasTextBox.Text = "" Or emailTextBox.Text = "" Then validForm = False

        ' Colours the password boxes only when both hold text. For example, "abc" against "abd"
        ' turns both salmon and invalidates the form; "abc" against "abc" turns both green.
        If passwordTextBox.Text <> "" And RepeatPasswordTextBox.Text <> "" Then
            If passwordTextBox.Text <> RepeatPasswordTextBox.Text Then
                passwordTextBox.BackColor = Color.LightSalmon
                RepeatPasswordTextBox.BackColor = Color.LightSalmon
                validForm = False
            Else
                passwordTextBox.BackColor = Color.LightGreen
                RepeatPasswordTextBox.BackColor = Color.LightGreen
            End If
        Else
            passwordTextBox.BackColor = Color.White
            RepeatPasswordTextBox.BackColor = Color.White
        End If


        If Not emailTextBox.Text.Contains("@") Or Not emailTextBox.Text.Contains(".") Then validForm = False

        If validForm Then
            OK_Button.Enabled = True
        Else
            OK_Button.Enabled = False
        End If
    End Sub

    Private Sub RegisterControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs once at load so OK starts disabled while all fields are blank.
        CheckForm()
    End Sub

    Private Sub _client_RegisterCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineUserService.RegisterCompletedEventArgs) Handles _client.RegisterCompleted
        ' A call that failed has no result; the user can try again.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Fatal Logon Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            EnableForm(True)
            Return
        End If
        ' Overwritten on an error reply, so the properties below only hold real session details when
        ' the dialog returned OK.
        _token = e.Result
        ' A token string starting with "[#]" is an error code, not a session token. The specific
        ' codes are tested first, and anything else falls through to the generic warning.
        If _token.TokenString.StartsWith("[#]") Then
            If _token.TokenString.StartsWith("[#]failed[") Then
                MessageBox.Show(_token.TokenString, "Fatal Logon Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf _token.TokenString.StartsWith("[#]userexists") Then
                ' The dialog title carries the message. The conflicting field is marked yellow and
                ' the other one is reset to white.
                Me.Text = "Username already taken"
                emailTextBox.BackColor = Color.White
                usernameTextBox.BackColor = Color.LightYellow
            ElseIf _token.TokenString.StartsWith("[#]emailexists") Then
                Me.Text = "Email address already exists"
                emailTextBox.BackColor = Color.LightYellow
                usernameTextBox.BackColor = Color.White
            Else
                MessageBox.Show(_token.TokenString, "Unknown Error Code", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            ' Re-enabling runs CheckForm again. Because the password boxes were cleared on submit,
            ' OK stays disabled until both passwords are typed again.
            EnableForm(True)
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only the input boxes are toggled here. OK_Button is left to CheckForm, which runs only when
    ''' re-enabling.
    ''' </summary>
    Private Sub EnableForm(ByVal enabled As Boolean)
        usernameTextBox.Enabled = enabled
        aliasTextBox.Enabled = enabled
        passwordTextBox.Enabled = enabled
        RepeatPasswordTextBox.Enabled = enabled
        emailTextBox.Enabled = enabled
        If enabled Then CheckForm()
    End Sub

    ''' <summary>
    ''' Before any reply arrives, these properties read from the fresh TokenType created with the
    ''' field.
    ''' </summary>
    Public ReadOnly Property UserAlias() As String
        Get
            Return _token.UserAlias
        End Get
    End Property

    Public ReadOnly Property UserGroup() As Integer
        Get
            ' Exposes the group as the integer held in the token's UserGroup.IntegerValue.
            Return _token.UserGroup.IntegerValue
        End Get
    End Property

    Public ReadOnly Property TokenString() As String
        Get
            Return _token.TokenString
        End Get
    End Property

End Class
