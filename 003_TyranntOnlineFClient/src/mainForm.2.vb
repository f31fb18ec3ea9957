' Shows the list of users from a remote user service once someone has logged in, and lets them log
' out. SetDetails must run before the form loads, because Load at once requests the users with the
' stored token. The stored group then picks both the column layout and what each row holds.
' GetUsers and Logout only start asynchronous calls on the WithEvents client. Their Completed
' handlers either fill the list from the returned XML or clear the session and close the form.
Imports System.IO
Imports System.ServiceModel

Public Class mainForm
    Private WithEvents _client As New TyranntOnlineUserService.TyranntUserServiceClient
    Private _token As String = ""
    Private _alias As String = ""
    Private _userGroup As Integer = -1
    Private _usersXML As XElement
    ''' <summary>
    ''' Holds the session values that every later call and layout choice reads; an empty token
    ''' counts as not logged in.
    ''' </summary>
    Public Sub SetDetails(ByVal token As String, Byval userAlias as string, ByVal userGroup As Integer)
        _token = token
        _alias = userAlias
        _userGroup = userGroup
    End Sub
#Region "Logout"
    Private Sub Logout()
        If _token = "" Then
            MessageBox.Show("Not Logged In", "Debug Information - Trying to log out when not logged in")
        Else
            _client.LogoutAsync(_token)
        End If
    End Sub
    Private Sub _client_LogoutCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineUserService.LogoutCompletedEventArgs) Handles _client.LogoutCompleted
        ' An empty result means success; a failed call or any other text is an error.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Debug Information - Logout Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Result <> "" Then
            MessageBox.Show(e.Result, "Debug Information - Logout Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' The session is cleared and the form closed even when logout reported an error, so no
        ' stale token stays behind.
        _token = ""
        _userGroup = -1
        _alias = ""
        Me.Close()
    End Sub
#End Region
#Region "Form Events"
    Private Sub mainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.logoutToolStripButton.Enabled = True
        GetUsers()
    End Sub
#End Region
#Region "Get Users"
    Private Sub _client_GetUsersCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineUserService.GetUsersCompletedEventArgs) Handles _client.GetUsersCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Get Users Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            statusToolStripLabel.Text = ""
            Return
        End If
        Dim r As New StringReader(e.Result)
        _usersXML = XElement.Load(r)
        SetupUserHeadings()
        ' Descendants also finds user elements nested at any depth. Group 2 rows show only the
        ' name attribute, and any other group value gives rows with empty text.
        For Each user As XElement In _usersXML.Descendants("user")
            Dim li As New ListViewItem
            Select Case _userGroup
                Case 1
                    li.Text = user.@id
                    li.SubItems.Add(user.<name>.Value)
                    li.SubItems.Add(user.<alias>.Value)
                    ' The group text is converted to Integer implicitly, so "1" shows Admin and
                    ' "2" shows User.
                    Dim groupID As Integer = user.<group>.Value
                    If groupID = 1 Then
                        li.SubItems.Add("Admin")
                    Else
                        li.SubItems.Add("User")
                    End If
                    li.SubItems.Add(user.<email>.Value)
                Case 2
                    li.Text = user.@name
            End Select
            usersListView.Items.Add(li)
        Next
        statusToolStripLabel.Text = ""
    End Sub
    Private Sub GetUsers()
        ' This text stays until GetUsersCompleted clears it, whether the call succeeded or failed.
        statusToolStripLabel.Text = "Fetching Online Users"
        _client.GetUsersAsync(_token)
    End Sub

    Private Sub SetupUserHeadings()
        Dim col As New ColumnHeader
        ' Items are cleared along with columns, so a repeated fetch does not stack rows under new
        ' headings.
        Me.usersListView.Columns.Clear()
        Me.usersListView.Items.Clear()
        ' An admin's rows hold id, name, alias, group and email, each in its own column.
        If _userGroup = 1 Then
            For Each heading As String In {"User ID", "Login Name", "Alias Name", "User Group", "Email Address"}
                Me.usersListView.Columns.Add(heading, 100)
            Next
            Return
        End If
        col = New ColumnHeader
        col.Text = "Online Users"
        col.Width = 100
        Me.usersListView.Columns.Add(col)
    End Sub
#End Region

    Private Sub logoutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles logoutToolStripButton.Click
        Logout()
        ' The button is disabled as soon as logout starts, so further clicks cannot send another
        ' request.
        Me.logoutToolStripButton.Enabled = False
    End Sub
End Class
