' Declares the client-side WCF contract for accounts: login, logout, registration, user listing
' and removal, user groups and the message of the day. Each appears as a blocking call and a
' Begin/End asynchronous pair that share one Action. Login and Register are the only operations
' that send a structured object instead of a token, and both reply with a TokenType. Every other
' operation takes a token string first and replies with a String, except GetUserGroup, which
' replies with an IntegerType.
Option Strict On
Option Explicit On


Namespace TyranntOnlineUserService
    
    ''' <summary>
    ''' The endpoint entry in the client configuration must name this exact ConfigurationName, or no
    ''' channel can be created for the contract.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="TyranntOnlineUserService.ITyranntUserService"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")> _
    Public Interface ITyranntUserService
        
        ''' <summary>
        ''' Sends the whole LoginType object as the request body, so adding or renaming its
        ''' serialized members changes what this call puts on the wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/Login", ReplyAction:="http://tempuri.org/ITyranntUserService/LoginResponse")> _
        Function Login(ByVal loginData As LoginType) As TokenType
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/Login", ReplyAction:="http://tempuri.org/ITyranntUserService/LoginResponse")> _
        Function BeginLogin(ByVal loginData As LoginType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Paired with BeginLogin by name, and returns the same TokenType the synchronous Login
        ''' would. A failure during the call is rethrown here, not in BeginLogin.
        ''' </summary>
        Function EndLogin(ByVal result As System.IAsyncResult) As TokenType
        
        ''' <summary>
        ''' Takes the token as a plain String, while Login and Register hand back a TokenType. The
        ''' caller converts between the two.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/Logout", ReplyAction:="http://tempuri.org/ITyranntUserService/LogoutResponse")> _
        Function Logout(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/Logout", ReplyAction:="http://tempuri.org/ITyranntUserService/LogoutResponse")> _
        Function BeginLogout(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndLogout(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Like Login, this takes a structured object and no token, and replies with a TokenType.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/Register", ReplyAction:="http://tempuri.org/ITyranntUserService/RegisterResponse")> _
        Function Register(ByVal registerData As RegisterType) As TokenType
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/Register", ReplyAction:="http://tempuri.org/ITyranntUserService/RegisterResponse")> _
        Function BeginRegister(ByVal registerData As RegisterType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndRegister(ByVal result As System.IAsyncResult) As TokenType
        
        ''' <summary>
        ''' Takes only the token; no filter or range can be sent with the request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/GetUsers", ReplyAction:="http://tempuri.org/ITyranntUserService/GetUsersResponse")> _
        Function GetUsers(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/GetUsers", ReplyAction:="http://tempuri.org/ITyranntUserService/GetUsersResponse")> _
        Function BeginGetUsers(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetUsers(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Removes the user with the given userID. The reply is text, so success has to be read
        ''' from it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/RemoveUser", ReplyAction:="http://tempuri.org/ITyranntUserService/RemoveUserResponse")> _
        Function RemoveUser(ByVal token As String, ByVal userID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/RemoveUser", ReplyAction:="http://tempuri.org/ITyranntUserService/RemoveUserResponse")> _
        Function BeginRemoveUser(ByVal token As String, ByVal userID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndRemoveUser(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Takes nothing but the token, so no user is named in the request. It is also the only
        ''' operation in this contract that replies with an IntegerType instead of a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/GetUserGroup", ReplyAction:="http://tempuri.org/ITyranntUserService/GetUserGroupResponse")> _
        Function GetUserGroup(ByVal token As String) As IntegerType
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/GetUserGroup", ReplyAction:="http://tempuri.org/ITyranntUserService/GetUserGroupResponse")> _
        Function BeginGetUserGroup(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetUserGroup(ByVal result As System.IAsyncResult) As IntegerType
        
        ''' <summary>
        ''' userID and newGroup are both Integer and sit next to each other. Swapping them compiles
        ''' and sends the wrong values.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/ChangeUserGroup", ReplyAction:="http://tempuri.org/ITyranntUserService/ChangeUserGroupResponse")> _
        Function ChangeUserGroup(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/ChangeUserGroup", ReplyAction:="http://tempuri.org/ITyranntUserService/ChangeUserGroupResponse")> _
        Function BeginChangeUserGroup(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndChangeUserGroup(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Sends a free-text message with the token and replies with a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntUserService/SetMOTD", ReplyAction:="http://tempuri.org/ITyranntUserService/SetMOTDResponse")> _
        Function SetMOTD(ByVal token As String, ByVal message As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntUserService/SetMOTD", ReplyAction:="http://tempuri.org/ITyranntUserService/SetMOTDResponse")> _
        Function BeginSetMOTD(ByVal token As String, ByVal message As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginSetMOTD; it blocks until that call ends and
        ''' rethrows its failure.
        ''' </summary>
        Function EndSetMOTD(ByVal result As System.IAsyncResult) As String
    End Interface
    
End Namespace
