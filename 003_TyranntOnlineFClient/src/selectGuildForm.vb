''' <summary>
''' Lets the user pick a guild for a character and then moves on to finishing it. Init must be
''' called before the form is shown: it stores the token, loads the character from XML and requests
''' the guild list. Picking a guild starts a chain of service calls. The guild details arrive first,
''' then the guild's initial class is requested, and only when the class arrives is the form
''' refreshed and the combo box enabled again. Next submits the guild and opens the finish form on
''' success, while Cancel asks the service to delete the character and then closes.
''' </summary>
Public Class selectGuildForm
    Private _token As String
    Private _char As New TyranntEngine.PlayerCharacter
    Private WithEvents _client As New TyranntOnlineCharacterService.TyranntCharacterServiceClient
    ''' <summary>
    ''' Maps each guild's display name to its id as text, filled from the guild list; if a name
    ''' repeats, only the last id is kept.
    ''' </summary>
    Private _guildTable As New Collections.Hashtable
    Private _currentGuild As New TyranntEngine.CharacterGuild
    Private _currentClass As New TyranntEngine.CharacterClass


    Public Sub Init(ByVal token As String, ByVal charXML As String)
        _token = token
        _char.LoadXML(charXML)
        _client.GetGuildsAsync(_token)
    End Sub

    Private Sub selectGuild_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = _char.Name + " Please select a Guild"
    End Sub

    Private Sub guildNameComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guildNameComboBox.SelectedIndexChanged
        If guildNameComboBox.Text <> "" Then
            ' The combo box stays disabled until the class for this guild arrives, so a second
            ' pick cannot start an overlapping chain of calls.
            guildNameComboBox.Enabled = False
            _client.GetGuildAsync(_token, Integer.Parse(CStr(_guildTable(guildNameComboBox.Text))))
        End If
    End Sub
    Private Sub _client_GetGuildCompleted(ByVal sender As System.Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetGuildCompletedEventArgs) Handles _client.GetGuildCompleted
        'Check for a fatal error
        If e.Error IsNot Nothing Then FatalError(e.Error.Message)
        ' A result containing "[#]" is a service message rather than XML; FatalError ends the
        ' application, so the loading below runs only on data without the marker.
        If e.Result.Contains("[#]") Then FatalError(e.Result)
        'Data is the response, now we try get the class data
        _currentGuild.LoadXML(e.Result)
        _char.GuildID = _currentGuild.ID
        _client.GetClassAsync(_token, _currentGuild.InitialClassID)
    End Sub

    Private Sub _client_GetClassCompleted(ByVal sender As System.Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetClassCompletedEventArgs) Handles _client.GetClassCompleted
        'Check for a fatal error
        If e.Error IsNot Nothing Then FatalError(e.Error.Message)
        If e.Result.Contains("[#]") Then FatalError(e.Result)
        guildNameComboBox.Enabled = True
        'The data completed the loop
        _currentClass.LoadXML(e.Result)
        _char.ClassID = _currentClass.ID
        RefreshForm()
    End Sub

    Private Sub RefreshForm()
        guildDescriptionTextBox.Text = _currentGuild.Description
        classNameTextBox.Text = _currentClass.Name
        classDescriptionTextBox.Text = _currentClass.Description
        CheckValid()
    End Sub
    Private Sub _client_GetGuildsCompleted(ByVal sender As System.Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetGuildsCompletedEventArgs) Handles _client.GetGuildsCompleted
        'Check for a fatal error
        If e.Error IsNot Nothing Then FatalError(e.Error.Message)
        If e.Result.Contains("[#]") Then FatalError(e.Result)
        guildNameComboBox.Items.Clear()

        Dim reader As New System.IO.StringReader(e.Result)
        ' The guild list is parsed as XML, and each "guild" element at any depth under the root
        ' supplies an id attribute and a name child.
        Dim guildsXml As XElement = XElement.Load(reader)

        Dim myGuilds = From guilds In guildsXml.Descendants("guild")

        For Each guild In myGuilds
            Dim guildID As String = guild.@id
            Dim guildName As String = guild.Elements("name").Value
            'Add the guild to the tables
            _guildTable(guildName) = guildID

            guildNameComboBox.Items.Add(guildName)
        Next

        ' This runs before any guild is picked, so the form shows whatever the guild and class
        ' objects currently hold, and CheckValid sets Next from the character's ids.
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Shows the message and then ends the whole program with End, not just this form, so the
    ''' caller's following lines never run.
    ''' </summary>
    Private Sub FatalError(ByVal message As String)
        MessageBox.Show(message, "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End
    End Sub

    Private Sub CheckValid()
        ' Next is enabled only when both the class id and the guild id differ from -1.
        If _char.ClassID = -1 Or _char.GuildID = -1 Then
            nextButton.Enabled = False
        Else
            nextButton.Enabled = True
        End If
    End Sub

    Private Sub nextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextButton.Click
        ' Next stays disabled while the request is pending; on failure the completion handler
        ' turns it back on through CheckValid, so the user can try again.
        nextButton.Enabled = False
        _client.SelectGuildAsync(_token, _char.ID, _char.GuildID)
    End Sub

    Private Sub _client_SelectGuildCompleted(ByVal sender As System.Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.SelectGuildCompletedEventArgs) Handles _client.SelectGuildCompleted
        'If the call failed or the result has a control token, report it; Next can be tried again.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Select Guild Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CheckValid()
        ElseIf e.Result.Contains("[#]") Then
            'if the response starts with "failed"
            If e.Result.StartsWith("[#]failed") Then
                'Report the failure
                MessageBox.Show(e.Result, "Select Guild Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(e.Result)
            End If
            CheckValid()
        Else
            Me.Hide()
            Dim newFCForm As New FinishCharacterForm
            newFCForm.Init(_token, e.Result)
            newFCForm.ShowDialog()
            Me.Close()
        End If
    End Sub

    Private Sub canceledButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles canceledButton.Click
        'Delete the character
        canceledButton.Enabled = False
        nextButton.Enabled = False
        _client.DeleteCharacterAsync(_token, _char.ID)
    End Sub

    Private Sub _client_DeleteCharacterCompleted(ByVal sender As System.Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.DeleteCharacterCompletedEventArgs) Handles _client.DeleteCharacterCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Delete Character Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Result <> "" Then
            MessageBox.Show(e.Result, "Delete Character Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Me.Close()
    End Sub
End Class
