' Gives callers three ways to run each remote user-service operation: a blocking method, a
' Begin/End pair built on IAsyncResult, and an XxxAsync method that reports back through a
' XxxCompleted event. The blocking and Begin/End forms hand their arguments straight to the base
' class's Channel. The event form follows one fixed path for every operation. XxxAsync packs its
' arguments into an Object array and passes three cached delegates to the base InvokeAsync.
' OnBeginXxx unpacks that array into BeginXxx, OnEndXxx wraps the EndXxx result in a one-element
' array, and OnXxxCompleted turns the finished call into typed event args and raises the event.
Option Strict On
Option Explicit On


Namespace TyranntOnlineUserService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these pass-through members rather than into
    ''' them. All real transport work is done by the base class and its Channel.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    Public Class TyranntUserServiceClient
        Inherits QueuedClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService)
        Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService
        
        ''' <summary>
        ''' Each operation keeps three delegate fields: begin, end and completed. Each starts as
        ''' Nothing and is filled on the first XxxAsync call for that operation, and later calls
        ''' reuse the same instances.
        ''' </summary>
        Private onBeginLoginDelegate As BeginOperationDelegate
        
        Private onEndLoginDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' The completion delegate is typed SendOrPostCallback, the callback shape used to post
        ''' work to a SynchronizationContext. It takes one Object, which OnXxxCompleted casts to
        ''' InvokeAsyncCompletedEventArgs.
        ''' </summary>
        Private onLoginCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily filled begin/end/completed trio as for Login, used only by LogoutAsync.
        ''' </summary>
        Private onBeginLogoutDelegate As BeginOperationDelegate
        
        Private onEndLogoutDelegate As EndOperationDelegate
        
        Private onLogoutCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio used only by RegisterAsync, filled on its first call.
        ''' </summary>
        Private onBeginRegisterDelegate As BeginOperationDelegate
        
        Private onEndRegisterDelegate As EndOperationDelegate
        
        Private onRegisterCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio used only by ChangePasswordAsync, filled on its first call.
        ''' </summary>
        Private onBeginChangePasswordDelegate As BeginOperationDelegate
        
        Private onEndChangePasswordDelegate As EndOperationDelegate
        
        Private onChangePasswordCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio used only by GetUsersAsync, filled on its first call.
        ''' </summary>
        Private onBeginGetUsersDelegate As BeginOperationDelegate
        
        Private onEndGetUsersDelegate As EndOperationDelegate
        
        Private onGetUsersCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio used only by RemoveUserAsync, filled on its first call.
        ''' </summary>
        Private onBeginRemoveUserDelegate As BeginOperationDelegate
        
        Private onEndRemoveUserDelegate As EndOperationDelegate
        
        Private onRemoveUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio used only by GetUserGroupAsync, filled on its first call.
        ''' </summary>
        Private onBeginGetUserGroupDelegate As BeginOperationDelegate
        
        Private onEndGetUserGroupDelegate As EndOperationDelegate
        
        Private onGetUserGroupCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio used only by ChangeUserGroupAsync, filled on its first call.
        ''' </summary>
        Private onBeginChangeUserGroupDelegate As BeginOperationDelegate
        
        Private onEndChangeUserGroupDelegate As EndOperationDelegate
        
        Private onChangeUserGroupCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio used only by SetMOTDAsync, filled on its first call.
        ''' </summary>
        Private onBeginSetMOTDDelegate As BeginOperationDelegate
        
        Private onEndSetMOTDDelegate As EndOperationDelegate
        
        Private onSetMOTDCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Every constructor passes its arguments unchanged to the base class, which decides how
        ''' the endpoint and binding are resolved. This one supplies no endpoint details at all.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Names an endpoint configuration and leaves the address to that configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Names an endpoint configuration and overrides its address with a string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the address is given as an EndpointAddress object.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client from code alone, with an explicit binding and address and no
        ''' configuration name.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' These events are raised only from the OnXxxCompleted handlers, so only the XxxAsync
        ''' methods fire them. The blocking and Begin/End forms never raise any of these events.
        ''' </summary>
        Public Event LoginCompleted As System.EventHandler(Of LoginCompletedEventArgs)
        
        Public Event LogoutCompleted As System.EventHandler(Of LogoutCompletedEventArgs)
        
        Public Event RegisterCompleted As System.EventHandler(Of RegisterCompletedEventArgs)
        
        Public Event ChangePasswordCompleted As System.EventHandler(Of ChangePasswordCompletedEventArgs)
        
        Public Event GetUsersCompleted As System.EventHandler(Of GetUsersCompletedEventArgs)
        
        Public Event RemoveUserCompleted As System.EventHandler(Of RemoveUserCompletedEventArgs)
        
        Public Event GetUserGroupCompleted As System.EventHandler(Of GetUserGroupCompletedEventArgs)
        
        Public Event ChangeUserGroupCompleted As System.EventHandler(Of ChangeUserGroupCompletedEventArgs)
        
        Public Event SetMOTDCompleted As System.EventHandler(Of SetMOTDCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks the caller until the channel returns the TokenType reply. Any fault from the
        ''' channel call comes out of this method as an exception.
        ''' </summary>
        Public Function Login(ByVal loginData As LoginType) As TokenType Implements ITyranntUserService.Login
            Return MyBase.Channel.Login(loginData)
        End Function
        
        ''' <summary>
        ''' Starts Login without blocking and returns the IAsyncResult from the channel. The caller
        ''' must pass that same IAsyncResult to EndLogin to get the token.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginLogin(ByVal loginData As LoginType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ITyranntUserService.BeginLogin
            Return MyBase.Channel.BeginLogin(loginData, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call begun by BeginLogin and returns its token, or throws if the call
        ''' failed.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndLogin(ByVal result As System.IAsyncResult) As TokenType Implements ITyranntUserService.EndLogin
            Return MyBase.Channel.EndLogin(result)
        End Function
        
        ''' <summary>
        ''' Called by the base InvokeAsync with the array built in LoginAsync. Index 0 must hold the
        ''' LoginType, or the CType cast throws.
        ''' </summary>
        Private Function OnBeginLogin(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim loginData As LoginType = CType(inValues(0),LoginType)
            Return Me.BeginLogin(loginData, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single return value in a one-element array, which reaches OnLoginCompleted as
        ''' e.Results.
        ''' </summary>
        Private Function OnEndLogin(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As TokenType = Me.EndLogin(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs when an InvokeAsync Login call finishes. Its state argument carries the results,
        ''' error, cancel flag and user state that the base class recorded.
        ''' </summary>
        Private Sub OnLoginCompleted(ByVal state As Object)
            ' LoginCompletedEvent is the hidden backing field that VB declares for the
            ' LoginCompleted event, and it is Nothing when no handler is attached. The check skips
            ' building event args that nobody would receive.
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                ' The arguments are forwarded unchanged, so a failed call reaches handlers through
                ' e.Error rather than as a thrown exception.
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so handlers cannot tell
        ''' concurrent calls apart by their state.
        ''' </summary>
        Public Overloads Sub LoginAsync(ByVal loginData As LoginType)
            Me.LoginAsync(loginData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based Login. It returns at once, and the result arrives later through
        ''' LoginCompleted together with the userState passed here.
        ''' </summary>
        Public Overloads Sub LoginAsync(ByVal loginData As LoginType, ByVal userState As Object)
            ' The delegates are created once and reused, so repeated calls do not allocate new
            ' delegate objects.
            If (Me.onBeginLoginDelegate Is Nothing) Then
                Me.onBeginLoginDelegate = AddressOf Me.OnBeginLogin
            End If
            If (Me.onEndLoginDelegate Is Nothing) Then
                Me.onEndLoginDelegate = AddressOf Me.OnEndLogin
            End If
            If (Me.onLoginCompletedDelegate Is Nothing) Then
                Me.onLoginCompletedDelegate = AddressOf Me.OnLoginCompleted
            End If
            ' The array order here is the contract with OnBeginLogin, which reads the login data
            ' back from index 0.
            MyBase.InvokeAsync(Me.onBeginLoginDelegate, New Object() {loginData}, Me.onEndLoginDelegate, Me.onLoginCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking logout, sending the token string and returning the channel's String reply.
        ''' </summary>
        Public Function Logout(ByVal token As String) As String Implements ITyranntUserService.Logout
            Return MyBase.Channel.Logout(token)
        End Function
        
        ''' <summary>
        ''' Starts Logout without blocking. The returned IAsyncResult must be handed to EndLogout.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginLogout(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ITyranntUserService.BeginLogout
            Return MyBase.Channel.BeginLogout(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call begun by BeginLogout and returns its String reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndLogout(ByVal result As System.IAsyncResult) As String Implements ITyranntUserService.EndLogout
            Return MyBase.Channel.EndLogout(result)
        End Function
        
        ''' <summary>
        ''' Reads the token back from index 0 of the array built in LogoutAsync.
        ''' </summary>
        Private Function OnBeginLogout(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            Return Me.BeginLogout(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the reply in a one-element array that reaches OnLogoutCompleted as e.Results.
        ''' </summary>
        Private Function OnEndLogout(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndLogout(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises LogoutCompleted only if a handler is attached. Any error or cancellation goes
        ''' into the event args instead of being thrown.
        ''' </summary>
        Private Sub OnLogoutCompleted(ByVal state As Object)
            If (Not (Me.LogoutCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent LogoutCompleted(Me, New LogoutCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub LogoutAsync(ByVal token As String)
            Me.LogoutAsync(token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based Logout, with the same lazy delegate setup and InvokeAsync path as
        ''' LoginAsync.
        ''' </summary>
        Public Overloads Sub LogoutAsync(ByVal token As String, ByVal userState As Object)
            If (Me.onBeginLogoutDelegate Is Nothing) Then
                Me.onBeginLogoutDelegate = AddressOf Me.OnBeginLogout
            End If
            If (Me.onEndLogoutDelegate Is Nothing) Then
                Me.onEndLogoutDelegate = AddressOf Me.OnEndLogout
            End If
            If (Me.onLogoutCompletedDelegate Is Nothing) Then
                Me.onLogoutCompletedDelegate = AddressOf Me.OnLogoutCompleted
            End If
            ' The token is the only element, at index 0, to match OnBeginLogout.
            MyBase.InvokeAsync(Me.onBeginLogoutDelegate, New Object() {token}, Me.onEndLogoutDelegate, Me.onLogoutCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking registration. It returns a TokenType, the same result type as Login.
        ''' </summary>
        Public Function Register(ByVal registerData As RegisterType) As TokenType Implements ITyranntUserService.Register
            Return MyBase.Channel.Register(registerData)
        End Function
        
        ''' <summary>
        ''' Starts Register without blocking. The returned IAsyncResult must be passed to
        ''' EndRegister.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginRegister(ByVal registerData As RegisterType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ITyranntUserService.BeginRegister
            Return MyBase.Channel.BeginRegister(registerData, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call begun by BeginRegister and returns its token.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndRegister(ByVal result As System.IAsyncResult) As TokenType Implements ITyranntUserService.EndRegister
            Return MyBase.Channel.EndRegister(result)
        End Function
        
        ''' <summary>
        ''' Expects a RegisterType at index 0. Any other type makes the CType cast throw.
        ''' </summary>
        Private Function OnBeginRegister(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim registerData As RegisterType = CType(inValues(0),RegisterType)
            Return Me.BeginRegister(registerData, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the token in a one-element array that becomes e.Results.
        ''' </summary>
        Private Function OnEndRegister(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As TokenType = Me.EndRegister(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises RegisterCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnRegisterCompleted(ByVal state As Object)
            If (Not (Me.RegisterCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent RegisterCompleted(Me, New RegisterCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub RegisterAsync(ByVal registerData As RegisterType)
            Me.RegisterAsync(registerData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based Register. The registration data is sent as the only element of the argument
        ''' array.
        ''' </summary>
        Public Overloads Sub RegisterAsync(ByVal registerData As RegisterType, ByVal userState As Object)
            If (Me.onBeginRegisterDelegate Is Nothing) Then
                Me.onBeginRegisterDelegate = AddressOf Me.OnBeginRegister
            End If
            If (Me.onEndRegisterDelegate Is Nothing) Then
                Me.onEndRegisterDelegate = AddressOf Me.OnEndRegister
            End If
            If (Me.onRegisterCompletedDelegate Is Nothing) Then
                Me.onRegisterCompletedDelegate = AddressOf Me.OnRegisterCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginRegisterDelegate, New Object() {registerData}, Me.onEndRegisterDelegate, Me.onRegisterCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking password change for the given userID, authorised by the token string. The
        ''' parameter name newPasword is used as it stands throughout this operation.
        ''' </summary>
        Public Function ChangePassword(ByVal token As String, ByVal userID As Integer, ByVal newPasword As String) As String Implements ITyranntUserService.ChangePassword
            Return MyBase.Channel.ChangePassword(token, userID, newPasword)
        End Function
        
        ''' <summary>
        ''' Starts ChangePassword without blocking. The returned IAsyncResult must go to
        ''' EndChangePassword.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginChangePassword(ByVal token As String, ByVal userID As Integer, ByVal newPasword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ITyranntUserService.BeginChangePassword
            Return MyBase.Channel.BeginChangePassword(token, userID, newPasword, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call begun by BeginChangePassword and returns its String reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndChangePassword(ByVal result As System.IAsyncResult) As String Implements ITyranntUserService.EndChangePassword
            Return MyBase.Channel.EndChangePassword(result)
        End Function
        
        ''' <summary>
        ''' Unpacks three positional values. For example, ChangePasswordAsync("t", 7, "p") builds
        ''' {"t", 7, "p"}, so index 1 holds the boxed 7, which CType turns back into an Integer.
        ''' </summary>
        Private Function OnBeginChangePassword(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            Dim userID As Integer = CType(inValues(1),Integer)
            Dim newPasword As String = CType(inValues(2),String)
            Return Me.BeginChangePassword(token, userID, newPasword, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String reply in a one-element array that becomes e.Results.
        ''' </summary>
        Private Function OnEndChangePassword(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndChangePassword(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises ChangePasswordCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnChangePasswordCompleted(ByVal state As Object)
            If (Not (Me.ChangePasswordCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent ChangePasswordCompleted(Me, New ChangePasswordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub ChangePasswordAsync(ByVal token As String, ByVal userID As Integer, ByVal newPasword As String)
            Me.ChangePasswordAsync(token, userID, newPasword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based ChangePassword. The order token, userID, newPasword in the array below must
        ''' match the indexes read in OnBeginChangePassword.
        ''' </summary>
        Public Overloads Sub ChangePasswordAsync(ByVal token As String, ByVal userID As Integer, ByVal newPasword As String, ByVal userState As Object)
            If (Me.onBeginChangePasswordDelegate Is Nothing) Then
                Me.onBeginChangePasswordDelegate = AddressOf Me.OnBeginChangePassword
            End If
            If (Me.onEndChangePasswordDelegate Is Nothing) Then
                Me.onEndChangePasswordDelegate = AddressOf Me.OnEndChangePassword
            End If
            If (Me.onChangePasswordCompletedDelegate Is Nothing) Then
                Me.onChangePasswordCompletedDelegate = AddressOf Me.OnChangePasswordCompleted
            End If
            ' Swapping the two String values here would not be caught by any cast, because both
            ' slots hold strings. Only the Integer at index 1 is checked by type.
            MyBase.InvokeAsync(Me.onBeginChangePasswordDelegate, New Object() {token, userID, newPasword}, Me.onEndChangePasswordDelegate, Me.onChangePasswordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends the token and returns the user list as a single String reply.
        ''' </summary>
        Public Function GetUsers(ByVal token As String) As String Implements ITyranntUserService.GetUsers
            Return MyBase.Channel.GetUsers(token)
        End Function
        
        ''' <summary>
        ''' Starts GetUsers without blocking. The returned IAsyncResult must be passed to
        ''' EndGetUsers.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetUsers(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ITyranntUserService.BeginGetUsers
            Return MyBase.Channel.BeginGetUsers(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call begun by BeginGetUsers and returns its String reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetUsers(ByVal result As System.IAsyncResult) As String Implements ITyranntUserService.EndGetUsers
            Return MyBase.Channel.EndGetUsers(result)
        End Function
        
        ''' <summary>
        ''' Reads the token back from index 0 of the GetUsersAsync array.
        ''' </summary>
        Private Function OnBeginGetUsers(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            Return Me.BeginGetUsers(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String reply in a one-element array that becomes e.Results.
        ''' </summary>
        Private Function OnEndGetUsers(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndGetUsers(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetUsersCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetUsersCompleted(ByVal state As Object)
            If (Not (Me.GetUsersCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent GetUsersCompleted(Me, New GetUsersCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetUsersAsync(ByVal token As String)
            Me.GetUsersAsync(token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based GetUsers, with the token as the only argument.
        ''' </summary>
        Public Overloads Sub GetUsersAsync(ByVal token As String, ByVal userState As Object)
            If (Me.onBeginGetUsersDelegate Is Nothing) Then
                Me.onBeginGetUsersDelegate = AddressOf Me.OnBeginGetUsers
            End If
            If (Me.onEndGetUsersDelegate Is Nothing) Then
                Me.onEndGetUsersDelegate = AddressOf Me.OnEndGetUsers
            End If
            If (Me.onGetUsersCompletedDelegate Is Nothing) Then
                Me.onGetUsersCompletedDelegate = AddressOf Me.OnGetUsersCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetUsersDelegate, New Object() {token}, Me.onEndGetUsersDelegate, Me.onGetUsersCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking removal of the user with this userID, authorised by the token.
        ''' </summary>
        Public Function RemoveUser(ByVal token As String, ByVal userID As Integer) As String Implements ITyranntUserService.RemoveUser
            Return MyBase.Channel.RemoveUser(token, userID)
        End Function
        
        ''' <summary>
        ''' Starts RemoveUser without blocking. The returned IAsyncResult must be passed to
        ''' EndRemoveUser.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginRemoveUser(ByVal token As String, ByVal userID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ITyranntUserService.BeginRemoveUser
            Return MyBase.Channel.BeginRemoveUser(token, userID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call begun by BeginRemoveUser and returns its String reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndRemoveUser(ByVal result As System.IAsyncResult) As String Implements ITyranntUserService.EndRemoveUser
            Return MyBase.Channel.EndRemoveUser(result)
        End Function
        
        ''' <summary>
        ''' Expects a String at index 0 and a boxed Integer at index 1, matching the array built in
        ''' RemoveUserAsync.
        ''' </summary>
        Private Function OnBeginRemoveUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            Dim userID As Integer = CType(inValues(1),Integer)
            Return Me.BeginRemoveUser(token, userID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String reply in a one-element array that becomes e.Results.
        ''' </summary>
        Private Function OnEndRemoveUser(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndRemoveUser(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises RemoveUserCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnRemoveUserCompleted(ByVal state As Object)
            If (Not (Me.RemoveUserCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent RemoveUserCompleted(Me, New RemoveUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub RemoveUserAsync(ByVal token As String, ByVal userID As Integer)
            Me.RemoveUserAsync(token, userID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based RemoveUser. The token and userID go into the array in that order.
        ''' </summary>
        Public Overloads Sub RemoveUserAsync(ByVal token As String, ByVal userID As Integer, ByVal userState As Object)
            If (Me.onBeginRemoveUserDelegate Is Nothing) Then
                Me.onBeginRemoveUserDelegate = AddressOf Me.OnBeginRemoveUser
            End If
            If (Me.onEndRemoveUserDelegate Is Nothing) Then
                Me.onEndRemoveUserDelegate = AddressOf Me.OnEndRemoveUser
            End If
            If (Me.onRemoveUserCompletedDelegate Is Nothing) Then
                Me.onRemoveUserCompletedDelegate = AddressOf Me.OnRemoveUserCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginRemoveUserDelegate, New Object() {token, userID}, Me.onEndRemoveUserDelegate, Me.onRemoveUserCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that returns an IntegerType rather than a plain Integer or String.
        ''' </summary>
        Public Function GetUserGroup(ByVal token As String) As IntegerType Implements ITyranntUserService.GetUserGroup
            Return MyBase.Channel.GetUserGroup(token)
        End Function
        
        ''' <summary>
        ''' Starts GetUserGroup without blocking. The returned IAsyncResult must be passed to
        ''' EndGetUserGroup.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetUserGroup(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ITyranntUserService.BeginGetUserGroup
            Return MyBase.Channel.BeginGetUserGroup(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call begun by BeginGetUserGroup and returns its IntegerType.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetUserGroup(ByVal result As System.IAsyncResult) As IntegerType Implements ITyranntUserService.EndGetUserGroup
            Return MyBase.Channel.EndGetUserGroup(result)
        End Function
        
        ''' <summary>
        ''' Reads the token back from index 0 of the GetUserGroupAsync array.
        ''' </summary>
        Private Function OnBeginGetUserGroup(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            Return Me.BeginGetUserGroup(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The IntegerType result is stored as an Object in a one-element array, which becomes
        ''' e.Results for the completed event.
        ''' </summary>
        Private Function OnEndGetUserGroup(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As IntegerType = Me.EndGetUserGroup(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetUserGroupCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetUserGroupCompleted(ByVal state As Object)
            If (Not (Me.GetUserGroupCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent GetUserGroupCompleted(Me, New GetUserGroupCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetUserGroupAsync(ByVal token As String)
            Me.GetUserGroupAsync(token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based GetUserGroup, with the token as the only argument.
        ''' </summary>
        Public Overloads Sub GetUserGroupAsync(ByVal token As String, ByVal userState As Object)
            If (Me.onBeginGetUserGroupDelegate Is Nothing) Then
                Me.onBeginGetUserGroupDelegate = AddressOf Me.OnBeginGetUserGroup
            End If
            If (Me.onEndGetUserGroupDelegate Is Nothing) Then
                Me.onEndGetUserGroupDelegate = AddressOf Me.OnEndGetUserGroup
            End If
            If (Me.onGetUserGroupCompletedDelegate Is Nothing) Then
                Me.onGetUserGroupCompletedDelegate = AddressOf Me.OnGetUserGroupCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetUserGroupDelegate, New Object() {token}, Me.onEndGetUserGroupDelegate, Me.onGetUserGroupCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that assigns newGroup to the user with this userID, authorised by the
        ''' token.
        ''' </summary>
        Public Function ChangeUserGroup(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer) As String Implements ITyranntUserService.ChangeUserGroup
            Return MyBase.Channel.ChangeUserGroup(token, userID, newGroup)
        End Function
        
        ''' <summary>
        ''' Starts ChangeUserGroup without blocking. The returned IAsyncResult must be passed to
        ''' EndChangeUserGroup.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginChangeUserGroup(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ITyranntUserService.BeginChangeUserGroup
            Return MyBase.Channel.BeginChangeUserGroup(token, userID, newGroup, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call begun by BeginChangeUserGroup and returns its String reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndChangeUserGroup(ByVal result As System.IAsyncResult) As String Implements ITyranntUserService.EndChangeUserGroup
            Return MyBase.Channel.EndChangeUserGroup(result)
        End Function
        
        ''' <summary>
        ''' Index 1 is the userID and index 2 is newGroup. Both are Integers, so a swapped order
        ''' would pass both casts and silently change the wrong user's group. For example, {"t", 7,
        ''' 3} means user 7 moves to group 3.
        ''' </summary>
        Private Function OnBeginChangeUserGroup(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            Dim userID As Integer = CType(inValues(1),Integer)
            Dim newGroup As Integer = CType(inValues(2),Integer)
            Return Me.BeginChangeUserGroup(token, userID, newGroup, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String reply in a one-element array that becomes e.Results.
        ''' </summary>
        Private Function OnEndChangeUserGroup(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndChangeUserGroup(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises ChangeUserGroupCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnChangeUserGroupCompleted(ByVal state As Object)
            If (Not (Me.ChangeUserGroupCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent ChangeUserGroupCompleted(Me, New ChangeUserGroupCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub ChangeUserGroupAsync(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer)
            Me.ChangeUserGroupAsync(token, userID, newGroup, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based ChangeUserGroup. The array below must keep the order token, userID,
        ''' newGroup.
        ''' </summary>
        Public Overloads Sub ChangeUserGroupAsync(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer, ByVal userState As Object)
            If (Me.onBeginChangeUserGroupDelegate Is Nothing) Then
                Me.onBeginChangeUserGroupDelegate = AddressOf Me.OnBeginChangeUserGroup
            End If
            If (Me.onEndChangeUserGroupDelegate Is Nothing) Then
                Me.onEndChangeUserGroupDelegate = AddressOf Me.OnEndChangeUserGroup
            End If
            If (Me.onChangeUserGroupCompletedDelegate Is Nothing) Then
                Me.onChangeUserGroupCompletedDelegate = AddressOf Me.OnChangeUserGroupCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginChangeUserGroupDelegate, New Object() {token, userID, newGroup}, Me.onEndChangeUserGroupDelegate, Me.onChangeUserGroupCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends the token and message and returns a String reply.
        ''' </summary>
        Public Function SetMOTD(ByVal token As String, ByVal message As String) As String Implements ITyranntUserService.SetMOTD
            Return MyBase.Channel.SetMOTD(token, message)
        End Function
        
        ''' <summary>
        ''' Starts SetMOTD without blocking. The returned IAsyncResult must be passed to EndSetMOTD.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSetMOTD(ByVal token As String, ByVal message As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ITyranntUserService.BeginSetMOTD
            Return MyBase.Channel.BeginSetMOTD(token, message, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call begun by BeginSetMOTD and returns its String reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSetMOTD(ByVal result As System.IAsyncResult) As String Implements ITyranntUserService.EndSetMOTD
            Return MyBase.Channel.EndSetMOTD(result)
        End Function
        
        ''' <summary>
        ''' Both values are Strings, so the token must stay at index 0 and the message at index 1. A
        ''' swap would not be caught by the casts.
        ''' </summary>
        Private Function OnBeginSetMOTD(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            Dim message As String = CType(inValues(1),String)
            Return Me.BeginSetMOTD(token, message, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String reply in a one-element array that becomes e.Results.
        ''' </summary>
        Private Function OnEndSetMOTD(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndSetMOTD(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises SetMOTDCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnSetMOTDCompleted(ByVal state As Object)
            If (Not (Me.SetMOTDCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent SetMOTDCompleted(Me, New SetMOTDCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub SetMOTDAsync(ByVal token As String, ByVal message As String)
            Me.SetMOTDAsync(token, message, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based SetMOTD, packing the token and then the message for OnBeginSetMOTD.
        ''' </summary>
        Public Overloads Sub SetMOTDAsync(ByVal token As String, ByVal message As String, ByVal userState As Object)
            If (Me.onBeginSetMOTDDelegate Is Nothing) Then
                Me.onBeginSetMOTDDelegate = AddressOf Me.OnBeginSetMOTD
            End If
            If (Me.onEndSetMOTDDelegate Is Nothing) Then
                Me.onEndSetMOTDDelegate = AddressOf Me.OnEndSetMOTD
            End If
            If (Me.onSetMOTDCompletedDelegate Is Nothing) Then
                Me.onSetMOTDCompletedDelegate = AddressOf Me.OnSetMOTDCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginSetMOTDDelegate, New Object() {token, message}, Me.onEndSetMOTDDelegate, Me.onSetMOTDCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
