' Stand-in for the game's server: the user service, with its accounts and tokens in memory.
Imports TyranntOnlineUserService

Namespace TyranntServer

    Public Class UserAccount
        Public ID As Integer
        Public Username As String
        Public UserAlias As String
        Public Password As String
        Public Email As String
        Public Group As Integer
    End Class

    ''' <summary>
    ''' The server's state, shared by the three services; every access holds Lock.
    ''' </summary>
    Public Module GameData
        Public ReadOnly Lock As New Object
        Public Users As New List(Of UserAccount)
        Public Tokens As New Dictionary(Of String, Integer)
        Public Characters As New List(Of PlayerCharacter)
        Public Races As New List(Of CharacterRace)
        Public Skills As New List(Of CharacterSkill)
        Public Items As New List(Of InventoryItem)
        Public Classes As New List(Of CharacterClass)
        Public Guilds As New List(Of CharacterGuild)
        Private _lastID As Integer = 0

        Public Function NextID() As Integer
            _lastID += 1
            Return _lastID
        End Function

        Public Function Failed(ByVal reason As String) As String
            Return "[#]failed[" & reason & "]"
        End Function

        ''' <summary>
        ''' The account the token belongs to, or Nothing for an unknown token.
        ''' </summary>
        Public Function UserOf(ByVal token As String) As UserAccount
            Dim userID As Integer
            If token Is Nothing OrElse Not Tokens.TryGetValue(token, userID) Then Return Nothing
            Return Users.Find(Function(u) u.ID = userID)
        End Function

        ''' <summary>
        ''' "" when the token is good (and belongs to an admin, where asked), else the error text.
        ''' </summary>
        Public Function CheckToken(ByVal token As String, ByVal adminOnly As Boolean) As String
            Dim user As UserAccount = UserOf(token)
            If user Is Nothing Then Return Failed("invalid token")
            If adminOnly And user.Group <> 1 Then Return Failed("not an administrator")
            Return ""
        End Function

        Public Function NewToken(ByVal user As UserAccount) As TokenType
            Dim token As New TokenType
            token.TokenString = Guid.NewGuid.ToString("N")
            token.UserAlias = user.UserAlias
            token.UserGroup = New IntegerType
            token.UserGroup.IntegerValue = user.Group
            Tokens(token.TokenString) = user.ID
            Return token
        End Function

        Public Function ErrorToken(ByVal code As String) As TokenType
            Dim token As New TokenType
            token.TokenString = code
            token.UserAlias = ""
            token.UserGroup = New IntegerType
            Return token
        End Function
    End Module

    <ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
    Public Class UserService
        Implements ITyranntUserService

        Public Function Login(ByVal loginData As LoginType) As TokenType Implements ITyranntUserService.Login
            SyncLock Lock
                Dim user As UserAccount = Users.Find(Function(u) String.Equals(u.Username, loginData.Username, StringComparison.OrdinalIgnoreCase))
                If user Is Nothing OrElse user.Password <> loginData.Password Then Return ErrorToken("[#]badlogin")
                Return NewToken(user)
            End SyncLock
        End Function

        Public Function Logout(ByVal token As String) As String Implements ITyranntUserService.Logout
            SyncLock Lock
                If Not Tokens.Remove(If(token, "")) Then Return Failed("invalid token")
                Return ""
            End SyncLock
        End Function

        Public Function Register(ByVal registerData As RegisterType) As TokenType Implements ITyranntUserService.Register
            SyncLock Lock
                If String.IsNullOrEmpty(registerData.Username) Or String.IsNullOrEmpty(registerData.Password) Then Return ErrorToken(Failed("username and password needed"))
                If Users.Exists(Function(u) String.Equals(u.Username, registerData.Username, StringComparison.OrdinalIgnoreCase)) Then Return ErrorToken("[#]userexists")
                If Users.Exists(Function(u) String.Equals(u.Email, registerData.Email, StringComparison.OrdinalIgnoreCase)) Then Return ErrorToken("[#]emailexists")
                Dim user As New UserAccount With {.ID = NextID(), .Username = registerData.Username, .UserAlias = registerData.UserAlias,
                                                  .Password = registerData.Password, .Email = registerData.Email, .Group = 2}
                Users.Add(user)
                Return NewToken(user)
            End SyncLock
        End Function

        Public Function ChangePassword(ByVal token As String, ByVal userID As Integer, ByVal newPasword As String) As String Implements ITyranntUserService.ChangePassword
            SyncLock Lock
                Dim caller As UserAccount = UserOf(token)
                If caller Is Nothing Then Return Failed("invalid token")
                If caller.Group <> 1 And caller.ID <> userID Then Return Failed("not an administrator")
                Dim user As UserAccount = Users.Find(Function(u) u.ID = userID)
                If user Is Nothing Then Return Failed("no such user")
                If String.IsNullOrEmpty(newPasword) Then Return Failed("empty password")
                user.Password = newPasword
                Return ""
            End SyncLock
        End Function

        ''' <summary>
        ''' An admin gets every account; anyone else the names of the users logged on now.
        ''' </summary>
        Public Function GetUsers(ByVal token As String) As String Implements ITyranntUserService.GetUsers
            SyncLock Lock
                Dim caller As UserAccount = UserOf(token)
                If caller Is Nothing Then Return Failed("invalid token")
                If caller.Group = 1 Then
                    Return <users><%= From u In Users Select <user id=<%= u.ID %>><name><%= u.Username %></name><alias><%= u.UserAlias %></alias><group><%= u.Group %></group><email><%= u.Email %></email></user> %></users>.ToString
                End If
                Dim online = Users.Where(Function(u) Tokens.ContainsValue(u.ID))
                Return <users><%= From u In online Select <user name=<%= u.Username %>/> %></users>.ToString
            End SyncLock
        End Function

        Public Function RemoveUser(ByVal token As String, ByVal userID As Integer) As String Implements ITyranntUserService.RemoveUser
            SyncLock Lock
                Dim check As String = CheckToken(token, True)
                If check <> "" Then Return check
                Dim user As UserAccount = Users.Find(Function(u) u.ID = userID)
                If user Is Nothing Then Return Failed("no such user")
                If user.Username = "admin" Then Return Failed("the server's own admin stays")
                Users.Remove(user)
                Characters.RemoveAll(Function(c) c.UserID = userID)
                For Each t In Tokens.Where(Function(p) p.Value = userID).Select(Function(p) p.Key).ToList
                    Tokens.Remove(t)
                Next
                Return ""
            End SyncLock
        End Function

        Public Function ChangeUserGroup(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer) As String Implements ITyranntUserService.ChangeUserGroup
            SyncLock Lock
                Dim check As String = CheckToken(token, True)
                If check <> "" Then Return check
                If newGroup <> 1 And newGroup <> 2 Then Return Failed("no such group")
                Dim user As UserAccount = Users.Find(Function(u) u.ID = userID)
                If user Is Nothing Then Return Failed("no such user")
                If user.Username = "admin" Then Return Failed("the server's own admin stays")
                user.Group = newGroup
                Return ""
            End SyncLock
        End Function
    End Class

End Namespace
