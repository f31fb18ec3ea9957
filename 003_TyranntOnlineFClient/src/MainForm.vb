' The main window shown after login keeps the session token, alias and user group passed in
' through SetDetails. On load it requests the online users and the player's characters from two
' web services. Each request is sent with an Async call, and its reply arrives in the matching
' Completed handler, which parses the returned XML string into a ListView. Character names are
' mapped to their ids in _charHash so the context-menu delete can send the id of the selected row.
' The character list is fetched again after a successful delete or after the new-character dialog
' closes.
Imports TyranntOnlineFClient.TyranntOnlineUserService
Imports TyranntOnlineFClient.TyranntOnlineCharacterService
Imports System.IO

Public Class mainForm
    Private WithEvents _userClient As New TyranntOnlineUserService.TyranntUserServiceClient
    Private WithEvents _charClient As New TyranntOnlineCharacterService.TyranntCharacterServiceClient
    ''' <summary>
    ''' An empty token means no session; Logout checks for this, and every service call sends the
    ''' token exactly as it is.
    ''' </summary>
    Private _token As String = ""
    Private _alias As String = ""
    ''' <summary>
    ''' Group 1 gets the admin view of the user list; -1 is the value held when there is no session.
    ''' </summary>
    Private _userGroup As Integer = -1
    Private _usersXML As XElement
    Private _charsXML As XElement

    ''' <summary>
    ''' Maps each character's displayed name to its numeric id; two characters with the same name
    ''' would make Hashtable.Add throw in the completed handler.
    ''' </summary>
    Private _charHash As New Hashtable
    ''' <summary>
    ''' Must be called before the form loads, because Load sends _token straight away.
    ''' </summary>
    Public Sub SetDetails(ByVal token As String, ByVal userAlias As String, ByVal userGroup As Integer)
        _token = token
        _alias = userAlias
        _userGroup = userGroup

    End Sub
#Region "Logout User"
    Private Sub Logout()
        If _token <> "" Then
            ' Nothing is cleared here; the fields are reset only when the reply reaches
            ' LogoutCompleted.
            _userClient.LogoutAsync(_token)
        Else
            MessageBox.Show("Not Logged In", "Debug Information - Trying to log out when not logged in")
        End If
    End Sub
    Private Sub _userClient_LogoutCompleted(ByVal sender As Object, ByVal e As TyranntOnlineUserService.LogoutCompletedEventArgs) Handles _userClient.LogoutCompleted
        ' A failed call or a non-empty result is an error; the session is cleared and the form
        ' closed either way.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Debug Information - Logout Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Result <> "" Then
            MessageBox.Show(e.Result, "Debug Information - Logout Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        _token = ""
        _userGroup = -1
        _alias = ""
        Me.Close()
    End Sub
#End Region
    Private Sub mainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        logoutToolStripButton.Enabled = True
        ' Both requests go out without waiting, so their replies can arrive in either order; each
        ' handler touches only its own list.
        GetUsers()
        GetCharacters()
    End Sub

    Private Sub _userClient_GetUsersCompleted(ByVal sender As Object, ByVal e As TyranntOnlineUserService.GetUsersCompletedEventArgs) Handles _userClient.GetUsersCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Get Users Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            statusToolStripLabel.Text = ""
            Return
        End If
        ' The reply is XML text containing "user" elements, and it is parsed as a whole before any
        ' row is built.
        Dim tr As New StringReader(e.Result)
        _usersXML = XElement.Load(tr)
        ' Clears both the columns and the rows, so a refresh rebuilds the list instead of
        ' appending to it.
        SetupUserHeadings()

        For Each x In _usersXML.Descendants("user")
            Dim li As New ListViewItem
            ' Admin rows fill the five columns made by SetupUserHeadings from child elements;
            ' other users see only the name attribute.
            Select Case _userGroup
                Case 1
                    li.Text = x.@id

                    li.SubItems.Add(x.<name>.Value)
                    li.SubItems.Add(x.<alias>.Value)
                    ' Only 1 is labelled Admin; any other number, such as 0 or 2, shows as User.
                    Dim iValueGroup As Integer = CInt(x.<group>.Value)
                    If iValueGroup = 1 Then
                        li.SubItems.Add("Admin")
                    Else
                        li.SubItems.Add("User")
                    End If
                    li.SubItems.Add(x.<email>.Value)

                Case Else 'usual user so show names only
                    li.Text = x.@name

            End Select
            usersListView.Items.Add(li)
        Next
        statusToolStripLabel.Text = ""
    End Sub
    Private Sub GetUsers()

        statusToolStripLabel.Text = "Fetching Online Users"
        _userClient.GetUsersAsync(_token)

    End Sub

    Private Sub GetCharacters()
        ' The list stays disabled until a reply parses; a failed call leaves it disabled.
        charactersListView.Enabled = False
        _charClient.GetCharactersAsync(_token)
    End Sub

    Private Sub _charClient_GetCharactersCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.GetCharactersCompletedEventArgs) Handles _charClient.GetCharactersCompleted
        ' A failed call or a reply containing "[#]", an error message rather than XML, is shown
        ' and the list stays disabled.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Get Characters Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Result.Contains("[#]") Then
            MessageBox.Show(e.Result, "Get Characters Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            charactersListView.Enabled = True
            Dim tr As New StringReader(e.Result)
            _charsXML = XElement.Load(tr)
            ' Rows and map are cleared together, so every row's text remains a key in _charHash.
            charactersListView.Items.Clear()
            _charHash.Clear()
            For Each x In _charsXML.Descendants("character")
                Dim li As New ListViewItem

                Dim iId As Integer
                ' A bad id stops the loop, leaving the rows added so far in a list that is already
                ' enabled.
                If Not Integer.TryParse(x.@id, iId) Then
                    MessageBox.Show(x.@id & " Is not a valid integer", "Integer From String Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                Dim sName As String = x.<name>.Value
                Dim sRace As String = x.<race>.Value
                Dim sClass As String = x.<class>.Value
                li.Text = sName
                li.SubItems.Add(sRace)
                li.SubItems.Add(sClass)
                ' Keyed by name because the delete handler only has the selected row's text.
                _charHash.Add(sName, iId)
                charactersListView.Items.Add(li)
            Next
        End If
    End Sub

    Private Sub SetupUserHeadings()
        Dim ch As New ColumnHeader

        usersListView.Columns.Clear()
        usersListView.Items.Clear()

        ' An admin's rows hold id, name, alias, group and email, each in its own column.
        If _userGroup = 1 Then
            For Each heading As String In {"User ID", "Login Name", "Alias Name", "User Group", "Email Address"}
                usersListView.Columns.Add(heading, 100)
            Next
            Return
        End If

        ch = New ColumnHeader
        ch.Text = "Online Users"
        ch.Width = 100
        usersListView.Columns.Add(ch)

    End Sub

    Private Sub logoutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles logoutToolStripButton.Click
        Logout()
        ' Disabled at once; the form closes when the logout reply arrives.
        logoutToolStripButton.Enabled = False
    End Sub

    Private Sub refreshSocialToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refreshSocialToolStripButton.Click
        GetUsers()
    End Sub

    Private Sub newCharacterToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newCharacterToolStripButton.Click
        Dim ncf As New NewCharacterForm
        ncf.Token = _token
        ncf.ShowDialog()
        ' ShowDialog blocks until the dialog closes, so the refetch happens whether a character
        ' was created or the dialog was cancelled.
        GetCharacters()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' SelectedItems(0) exists because the menu is cancelled when nothing is selected; the
        ' row's name is then looked up to get the id.
        Dim iID As Integer = CInt(_charHash.Item(charactersListView.SelectedItems(0).Text))
        ' Re-enabled either by the failure branch or by a successful refetch.
        charactersListView.Enabled = False
        _charClient.DeleteCharacterAsync(_token, iID)
    End Sub

    Private Sub _charClient_DeleteCharacterCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.DeleteCharacterCompletedEventArgs) Handles _charClient.DeleteCharacterCompleted
        ' An empty result means success; any other text is the service's error message.
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Delete Character Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The list was disabled for the delete; nothing changed, so it is usable again.
            charactersListView.Enabled = True

        Else
            ' The reply goes to GetCharactersCompleted, which rebuilds the rows and the map and
            ' re-enables the list.
            _charClient.GetCharactersAsync(_token)
        End If
    End Sub

    Private Sub charactersContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles charactersContextMenuStrip.Opening
        If charactersListView.SelectedItems.Count = 0 Then
            ' Cancelling keeps the menu from opening without a row, which is what Delete relies
            ' on.
            e.Cancel = True
        Else
            DeleteToolStripMenuItem.Text = "Delete " & charactersListView.SelectedItems(0).Text
        End If
    End Sub
End Class
