' Declares the WCF service contract for user accounts and sessions: logging in and out,
' registering, changing passwords and user groups, listing and removing users, and setting a
' message of the day. As in the character contract, each operation appears as a blocking method
' and as a Begin/End pair sharing one Action, so either form sends the same request. Login and
' Register are the only operations without a token string; they take LoginType and RegisterType
' objects and return TokenType. Every other operation takes the token first, and most replies are
' plain Strings, with GetUserGroup returning IntegerType instead.
Option Strict On
Option Explicit On


Namespace TyranntOnlineUserService
    
    ''' <summary>
    ''' ConfigurationName ties this contract to its own endpoint entry in configuration, separate
    ''' from the character contract's, so the two services can be given different addresses and
    ''' bindings. As there, no Namespace is set, and the default namespace forms the prefix of every
    ''' Action.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="TyranntOnlineUserService.ITyranntUserService")>  _
    Public Interface ITyranntUserService
        
        ''' <summary>
        ''' Login sends one LoginType object and gets a TokenType back rather than plain strings.
        ''' Both types are serialized by their members, so those members must agree with the
        ''' service's definitions. Login and Register are the only calls here a client can make
        ''' without already holding a token string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/Login", ReplyAction:="http://tempuri.org/ITyranntUserService/LoginResponse")>  _
        Function Login(ByVal loginData As LoginType) As TokenType
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/Login", ReplyAction:="http://tempuri.org/ITyranntUserService/LoginResponse")>  _
        Function BeginLogin(ByVal loginData As LoginType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' EndLogin must return TokenType to match the blocking Login, since both halves describe
        ''' the same reply message.
        ''' </summary>
        Function EndLogin(ByVal result As System.IAsyncResult) As TokenType
        
        ''' <summary>
        ''' Logout takes the token and returns a String. Whether that token still works for later
        ''' calls is decided by the service, not by this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/Logout", ReplyAction:="http://tempuri.org/ITyranntUserService/LogoutResponse")>  _
        Function Logout(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/Logout", ReplyAction:="http://tempuri.org/ITyranntUserService/LogoutResponse")>  _
        Function BeginLogout(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndLogout(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/Register", ReplyAction:="http://tempuri.org/ITyranntUserService/RegisterResponse")>  _
        Function Register(ByVal registerData As RegisterType) As TokenType
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/Register", ReplyAction:="http://tempuri.org/ITyranntUserService/RegisterResponse")>  _
        Function BeginRegister(ByVal registerData As RegisterType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndRegister(ByVal result As System.IAsyncResult) As TokenType
        
        ''' <summary>
        ''' newPasword keeps its spelling because the parameter name is the element name in the
        ''' request. Changing it here alone would send an element the service does not bind, so the
        ''' value would not reach the operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/ChangePassword", ReplyAction:="http://tempuri.org/ITyranntUserService/ChangePasswordResponse")>  _
        Function ChangePassword(ByVal token As String, ByVal userID As Integer, ByVal newPasword As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/ChangePassword", ReplyAction:="http://tempuri.org/ITyranntUserService/ChangePasswordResponse")>  _
        Function BeginChangePassword(ByVal token As String, ByVal userID As Integer, ByVal newPasword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndChangePassword(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/GetUsers", ReplyAction:="http://tempuri.org/ITyranntUserService/GetUsersResponse")>  _
        Function GetUsers(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/GetUsers", ReplyAction:="http://tempuri.org/ITyranntUserService/GetUsersResponse")>  _
        Function BeginGetUsers(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetUsers(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/RemoveUser", ReplyAction:="http://tempuri.org/ITyranntUserService/RemoveUserResponse")>  _
        Function RemoveUser(ByVal token As String, ByVal userID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/RemoveUser", ReplyAction:="http://tempuri.org/ITyranntUserService/RemoveUserResponse")>  _
        Function BeginRemoveUser(ByVal token As String, ByVal userID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndRemoveUser(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' GetUserGroup takes no userID, so the group it returns is looked up from the token alone.
        ''' Unlike the other token-based calls here, it comes back as IntegerType rather than a
        ''' String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/GetUserGroup", ReplyAction:="http://tempuri.org/ITyranntUserService/GetUserGroupResponse")>  _
        Function GetUserGroup(ByVal token As String) As IntegerType
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/GetUserGroup", ReplyAction:="http://tempuri.org/ITyranntUserService/GetUserGroupResponse")>  _
        Function BeginGetUserGroup(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetUserGroup(ByVal result As System.IAsyncResult) As IntegerType
        
        ''' <summary>
        ''' ChangeUserGroup and RemoveUser pick their target account by userID, separately from the
        ''' token that identifies the caller. One session can therefore act on other accounts
        ''' whenever the service allows it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/ChangeUserGroup", ReplyAction:="http://tempuri.org/ITyranntUserService/ChangeUserGroupResponse")>  _
        Function ChangeUserGroup(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/ChangeUserGroup", ReplyAction:="http://tempuri.org/ITyranntUserService/ChangeUserGroupResponse")>  _
        Function BeginChangeUserGroup(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndChangeUserGroup(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' SetMOTD sends the message text as one String along with the token, and, like the other
        ''' updates, its only result is the reply String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/SetMOTD", ReplyAction:="http://tempuri.org/ITyranntUserService/SetMOTDResponse")>  _
        Function SetMOTD(ByVal token As String, ByVal message As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/SetMOTD", ReplyAction:="http://tempuri.org/ITyranntUserService/SetMOTDResponse")>  _
        Function BeginSetMOTD(ByVal token As String, ByVal message As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' As with every End method here, call it once with the IAsyncResult from BeginSetMOTD; it
        ''' returns the reply String or raises the call's fault.
        ''' </summary>
        Function EndSetMOTD(ByVal result As System.IAsyncResult) As String
    End Interface
End Namespace
