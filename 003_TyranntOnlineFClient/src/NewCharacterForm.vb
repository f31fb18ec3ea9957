''' <summary>
''' Lets the user name a new character and asks the character service to create it. The caller must
''' set Token before Start is used, because the token goes with the request. Start sends the name
''' asynchronously, and the completion handler decides what happens next. A call error or a result
''' containing "[#]" is reported, and the form stays open. Any other result is treated as the new
''' character and is passed, with the token, to the race selection form.
''' </summary>
Public Class NewCharacterForm
    Private _token As String
    Private WithEvents _client As New TyranntOnlineCharacterService.TyranntCharacterServiceClient
    Public WriteOnly Property Token() As String
        Set(ByVal value As String)
            _token = value
        End Set
    End Property

    Private Sub newCharacterCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newCharacterCancelButton.Click
        'Exit this form
        Me.Close()
    End Sub

    Private Sub newCharacterStartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newCharacterStartButton.Click
        'Attempt to register the character name
        _client.NewCharacterAsync(_token, newCharactersNameTextBox.Text)
    End Sub

    Private Sub newCharactersNameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newCharactersNameTextBox.TextChanged
        ' Start is usable only while the name box holds text, and the Load handler disables it at
        ' first, so an empty name is never sent.
        If newCharactersNameTextBox.Text <> "" Then
            newCharacterStartButton.Enabled = True
        Else
            newCharacterStartButton.Enabled = False
        End If
    End Sub

    Private Sub NewCharacterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        newCharacterStartButton.Enabled = False
    End Sub

    Private Sub _client_NewCharacterCompleted(ByVal sender As System.Object, ByVal e As TyranntOnlineCharacterService.NewCharacterCompletedEventArgs) Handles _client.NewCharacterCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "New Character Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Result.Contains("[#]") Then
            'if the response starts with "failed"
            If e.Result.StartsWith("[#]failed") Then
                'Report the failure
                MessageBox.Show(e.Result, "New Character Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ElseIf e.Result.Contains("[#]charexist") Then
                Me.Text = "Character Name Exits"
            Else
                MessageBox.Show(e.Result)
            End If
        Else
            ' The form is hidden while the race form runs as a modal dialog, and it closes only
            ' after that dialog returns.
            Me.Hide()
            Dim newSRForm As New selectRaceForm
            newSRForm.Init(_token, e.Result)
            newSRForm.ShowDialog()
            Me.Close()
        End If
    End Sub
End Class
