Imports TyranntOnlineFClient.TyranntOnlineUserService
Imports TyranntEngine

''' <summary>
''' Log on dialog. OK logs on through the user service; Register closes with DialogResult.Ignore so
''' that SplashScreen opens RegisterControl; Cancel closes with DialogResult.Cancel.
''' </summary>
Public Class LogonControl

    ''' <summary>
    ''' Declared WithEvents so that _client_LoginCompleted is wired to this client's LoginCompleted
    ''' event.
    ''' </summary>
    Private WithEvents _client As New TyranntUserServiceClient
    ''' <summary>
    ''' A fresh TokenType until a reply arrives. The read-only properties below expose whatever it
    ''' holds, so the caller reads them only after DialogResult.OK.
    ''' </summary>
    Private _token As New TokenType

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Disabling before the call keeps a second logon from being sent while one is pending.
        ' LoginCompleted re-enables the form on every path.
        EnableForm(False)

        Dim loginCredentials As New LoginType
        loginCredentials.Username = usernameTextbox.Text
        loginCredentials.Password = tools.EncryptPassword(passwordTextBox.Text)

        ' Clearing the box raises TextChanged, and CheckForm turns OK off. After a failed logon
        ' the password must therefore be typed again before OK comes back.
        passwordTextBox.Text = ""
        ' Returns at once. The reply arrives later in _client_LoginCompleted.
        _client.LoginAsync(loginCredentials)
    End Sub

    Private Sub Register_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Register_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Ignore
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub usernameTextbox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usernameTextbox.TextChanged
        CheckForm()
    End Sub

    Private Sub passwordTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles passwordTextBox.TextChanged
        CheckForm()
    End Sub

    Private Sub CheckForm()
        ' OK needs text in both boxes. For example, "bob" with an empty password leaves it
        ' disabled.
        If usernameTextbox.Text = "" Or passwordTextBox.Text = "" Then
            OK_Button.Enabled = False
        Else
            OK_Button.Enabled = True
        End If
    End Sub

    Private Sub LogonControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CheckForm()
    End Sub

    Private Sub _client_LoginCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineUserService.LoginCompletedEventArgs) Handles _client.LoginCompleted
        ' Re-enabling runs first, so both error paths leave the form usable.
        EnableForm(True)
        ' A call that failed has no result: its message shows in the title, as an error code does.
        If e.Error IsNot Nothing Then
            Me.Text = e.Error.Message
            Return
        End If
        ' The reply is stored before it is checked, so an error reply also replaces the token the
        ' properties return.
        _token = e.Result
        ' A TokenString beginning with "[#]" is the service's error code; the dialog stays open.
        If _token.TokenString.StartsWith("[#]") Then
            Me.Text = _token.TokenString
        Else
            Me.Text = "Please log on"
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Cancel is never touched, so the dialog can still be closed while a call is pending. Passing
    ''' True hands OK's state to CheckForm instead of forcing it on.
    ''' </summary>
    Private Sub EnableForm(ByVal enabled As Boolean)
        usernameTextbox.Enabled = enabled
        passwordTextBox.Enabled = enabled
        Register_Button.Enabled = enabled
        If enabled Then CheckForm() Else OK_Button.Enabled = False
    End Sub

    Public ReadOnly Property UserAlias() As String
        Get
            Return _token.UserAlias
        End Get
    End Property

    Public ReadOnly Property UserGroup() As Integer
        Get
            Return _token.UserGroup.IntegerValue
        End Get
    End Property

    Public ReadOnly Property TokenString() As String
        Get
            Return _token.TokenString
        End Get
    End Property

End Class
