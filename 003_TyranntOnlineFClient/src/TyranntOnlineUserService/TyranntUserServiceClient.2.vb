' Gives callers three ways to reach each of the eight ITyranntUserService operations over a WCF
' channel: a blocking call, a Begin/End pair, and an XxxAsync method that reports back through an
' XxxCompleted event. The blocking and Begin/End members pass their arguments straight to
' MyBase.Channel. Each XxxAsync packs its arguments into an Object array and hands
' ClientBase.InvokeAsync three private delegates. OnBeginXxx unpacks the array and calls BeginXxx.
' OnEndXxx calls EndXxx and wraps the reply in a one-element array. OnXxxCompleted turns the
' posted InvokeAsyncCompletedEventArgs into the typed event args and raises the event. Apart from
' the base channel, the only per-instance state is those delegates, created on first use.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.ServiceModel
Imports TyranntOnlineFClient.TyranntOnlineUserService

Namespace TyranntOnlineUserService
    
    ''' <summary>
    ''' Because the class both inherits ClientBase and implements the contract interface, an
    ''' instance can be passed wherever ITyranntUserService is expected. DebuggerStepThrough makes
    ''' the debugger step over these forwarding bodies rather than into them. The instance owns its
    ''' channel through ClientBase, so it is closed or disposed through the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class TyranntUserServiceClient
        Inherits System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService)
        Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService
        
        ''' <summary>
        ''' Each operation has three delegate fields: the begin adapter, the end adapter and the
        ''' completion callback. They start as Nothing, are filled by the first XxxAsync call for
        ''' that operation, and are then reused by later calls.
        ''' </summary>
        Private onBeginLoginDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' InvokeAsync calls this once the channel signals completion. An exception thrown inside
        ''' it ends up in the completed event's Error instead of reaching the caller of LoginAsync.
        ''' </summary>
        Private onEndLoginDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' InvokeAsync posts this callback through the synchronization context that was current
        ''' when LoginAsync was called. On a UI thread, OnLoginCompleted therefore runs back on that
        ''' thread.
        ''' </summary>
        Private onLoginCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Logout uses the same three fields as Login, filled by the first LogoutAsync.
        ''' </summary>
        Private onBeginLogoutDelegate As BeginOperationDelegate
        
        Private onEndLogoutDelegate As EndOperationDelegate
        
        Private onLogoutCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginRegisterDelegate As BeginOperationDelegate
        
        Private onEndRegisterDelegate As EndOperationDelegate
        
        Private onRegisterCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetUsers has the same single-token shape as Logout, so its adapters unpack one element.
        ''' </summary>
        Private onBeginGetUsersDelegate As BeginOperationDelegate
        
        Private onEndGetUsersDelegate As EndOperationDelegate
        
        Private onGetUsersCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RemoveUser's begin adapter reads two packed values, the token and then the userID,
        ''' unlike the single-value operations.
        ''' </summary>
        Private onBeginRemoveUserDelegate As BeginOperationDelegate
        
        Private onEndRemoveUserDelegate As EndOperationDelegate
        
        Private onRemoveUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetUserGroup's end adapter wraps an IntegerType reply rather than a String.
        ''' </summary>
        Private onBeginGetUserGroupDelegate As BeginOperationDelegate
        
        Private onEndGetUserGroupDelegate As EndOperationDelegate
        
        Private onGetUserGroupCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ChangeUserGroup's begin adapter unpacks three values, the most of any operation here.
        ''' </summary>
        Private onBeginChangeUserGroupDelegate As BeginOperationDelegate
        
        Private onEndChangeUserGroupDelegate As EndOperationDelegate
        
        Private onChangeUserGroupCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SetMOTD's begin adapter unpacks two Strings, so these fields follow the two-argument
        ''' layout.
        ''' </summary>
        Private onBeginSetMOTDDelegate As BeginOperationDelegate
        
        Private onEndSetMOTDDelegate As EndOperationDelegate
        
        Private onSetMOTDCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the client endpoint for this contract from the application configuration.
        ''' ClientBase throws here if the configuration holds none, or more than one, such endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a client endpoint by its configuration name and takes the binding and address
        ''' from that entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviours from the named configuration entry but replaces its
        ''' address with the given URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, except that an EndpointAddress can also carry identity and
        ''' headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the endpoint entirely in code from the binding and address, so no configuration
        ''' section is read.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised once for each LoginAsync call. When the call failed or was cancelled, the results
        ''' array passed to the args is empty of a value, so a handler checks Error and Cancelled
        ''' before using the token.
        ''' </summary>
        Public Event LoginCompleted As System.EventHandler(Of LoginCompletedEventArgs)
        
        Public Event LogoutCompleted As System.EventHandler(Of LogoutCompletedEventArgs)
        
        Public Event RegisterCompleted As System.EventHandler(Of RegisterCompletedEventArgs)
        
        Public Event GetUsersCompleted As System.EventHandler(Of GetUsersCompletedEventArgs)
        
        Public Event RemoveUserCompleted As System.EventHandler(Of RemoveUserCompletedEventArgs)
        
        Public Event GetUserGroupCompleted As System.EventHandler(Of GetUserGroupCompletedEventArgs)
        
        Public Event ChangeUserGroupCompleted As System.EventHandler(Of ChangeUserGroupCompletedEventArgs)
        
        ''' <summary>
        ''' Like the other Completed events, this fires only for XxxAsync calls; the blocking and
        ''' Begin/End forms never raise it.
        ''' </summary>
        Public Event SetMOTDCompleted As System.EventHandler(Of SetMOTDCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks the calling thread until the service replies. Faults and communication errors
        ''' surface as exceptions from this call, and the first use of Channel opens the proxy if it
        ''' is not open yet.
        ''' </summary>
        Public Function Login(ByVal loginData As LoginType) As TokenType Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.Login
            Return MyBase.Channel.Login(loginData)
        End Function
        
        ''' <summary>
        ''' Hidden from default IntelliSense. A caller using this form must pass the returned
        ''' IAsyncResult to EndLogin, which is where the reply or any error is collected.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginLogin(ByVal loginData As LoginType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.BeginLogin
            Return MyBase.Channel.BeginLogin(loginData, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if called before the operation completes. Following the Begin/End pattern, it is
        ''' called once per BeginLogin result.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndLogin(ByVal result As System.IAsyncResult) As TokenType Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.EndLogin
            Return MyBase.Channel.EndLogin(result)
        End Function
        
        ''' <summary>
        ''' inValues is the array built in LoginAsync, so index 0 must hold a LoginType. Under
        ''' Option Strict, any other element type makes this CType throw InvalidCastException, while
        ''' a Nothing element passes through as Nothing.
        ''' </summary>
        Private Function OnBeginLogin(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim loginData As LoginType = CType(inValues(0),LoginType)
            Return Me.BeginLogin(loginData, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync stores the returned array as InvokeAsyncCompletedEventArgs.Results, and
        ''' OnLoginCompleted hands that same array to LoginCompletedEventArgs. The reply must
        ''' therefore sit at index 0.
        ''' </summary>
        Private Function OnEndLogin(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As TokenType = Me.EndLogin(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnLoginCompleted(ByVal state As Object)
            ' LoginCompletedEvent is the hidden backing field VB creates for the LoginCompleted
            ' event and is Nothing while no handler is attached. Skipping in that case avoids the
            ' cast and the allocation, since RaiseEvent would do nothing anyway.
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                ' state is the InvokeAsyncCompletedEventArgs that ClientBase posts back. It
                ' carries Results, Error, Cancelled and the caller's UserState, all four of which
                ' are copied into the typed args below.
                Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs)
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passing no user state means handlers see UserState as Nothing and cannot tell
        ''' overlapping Login calls apart.
        ''' </summary>
        Public Overloads Sub LoginAsync(ByVal loginData As LoginType)
            Me.LoginAsync(loginData, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the event's UserState, which lets a handler match a
        ''' reply to its call when several are in flight.
        ''' </summary>
        Public Overloads Sub LoginAsync(ByVal loginData As LoginType, ByVal userState As Object)
            ' The delegate is created only the first time and kept for later calls on this
            ' instance.
            If (Me.onBeginLoginDelegate Is Nothing) Then
                Me.onBeginLoginDelegate = AddressOf Me.OnBeginLogin
            End If
            If (Me.onEndLoginDelegate Is Nothing) Then
                Me.onEndLoginDelegate = AddressOf Me.OnEndLogin
            End If
            If (Me.onLoginCompletedDelegate Is Nothing) Then
                Me.onLoginCompletedDelegate = AddressOf Me.OnLoginCompleted
            End If
            ' Packs loginData as element 0 for OnBeginLogin. InvokeAsync returns at once, and the
            ' reply arrives later through OnEndLogin and then OnLoginCompleted.
            MyBase.InvokeAsync(Me.onBeginLoginDelegate, New Object() {loginData}, Me.onEndLoginDelegate, Me.onLoginCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Unlike Login, the reply is a plain String rather than a TokenType. The token is
        ''' forwarded as given, with no client-side check.
        ''' </summary>
        Public Function Logout(ByVal token As String) As String Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.Logout
            Return MyBase.Channel.Logout(token)
        End Function
        
        ''' <summary>
        ''' The String that this Begin call eventually yields is read through EndLogout with the
        ''' same IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginLogout(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.BeginLogout
            Return MyBase.Channel.BeginLogout(token, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndLogout(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.EndLogout
            Return MyBase.Channel.EndLogout(result)
        End Function
        
        ''' <summary>
        ''' Reads the token back from element 0 of the array that LogoutAsync built.
        ''' </summary>
        Private Function OnBeginLogout(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            Return Me.BeginLogout(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A Nothing reply still yields a one-element array, so Results always has a slot 0 when
        ''' the end call succeeds.
        ''' </summary>
        Private Function OnEndLogout(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndLogout(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' If EndLogout threw, the posted args carry the exception in Error instead of a reply.
        ''' </summary>
        Private Sub OnLogoutCompleted(ByVal state As Object)
            If (Not (Me.LogoutCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs)
                RaiseEvent LogoutCompleted(Me, New LogoutCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub LogoutAsync(ByVal token As String)
            Me.LogoutAsync(token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Example: LogoutAsync("t1", 5) sends {"t1"} as inValues and 5 as userState, and the
        ''' LogoutCompleted handler later sees UserState = 5.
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
            MyBase.InvokeAsync(Me.onBeginLogoutDelegate, New Object() {token}, Me.onEndLogoutDelegate, Me.onLogoutCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Returns a TokenType, the same reply type as Login.
        ''' </summary>
        Public Function Register(ByVal registerData As RegisterType) As TokenType Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.Register
            Return MyBase.Channel.Register(registerData)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginRegister(ByVal registerData As RegisterType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.BeginRegister
            Return MyBase.Channel.BeginRegister(registerData, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndRegister(ByVal result As System.IAsyncResult) As TokenType Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.EndRegister
            Return MyBase.Channel.EndRegister(result)
        End Function
        
        ''' <summary>
        ''' registerData must sit at index 0, matching the array in RegisterAsync.
        ''' </summary>
        Private Function OnBeginRegister(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim registerData As RegisterType = CType(inValues(0),RegisterType)
            Return Me.BeginRegister(registerData, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' TokenType is a reference value here, so it is stored in the array without boxing.
        ''' </summary>
        Private Function OnEndRegister(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As TokenType = Me.EndRegister(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the context captured by RegisterAsync. Nothing happens if no RegisterCompleted
        ''' handler is attached.
        ''' </summary>
        Private Sub OnRegisterCompleted(ByVal state As Object)
            If (Not (Me.RegisterCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs)
                RaiseEvent RegisterCompleted(Me, New RegisterCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub RegisterAsync(ByVal registerData As RegisterType)
            Me.RegisterAsync(registerData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the Login pattern; only the packed argument and the event type differ.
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
        ''' Takes only the token and returns the whole reply as one String, so any parsing of that
        ''' text is left to the caller.
        ''' </summary>
        Public Function GetUsers(ByVal token As String) As String Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.GetUsers
            Return MyBase.Channel.GetUsers(token)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetUsers(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.BeginGetUsers
            Return MyBase.Channel.BeginGetUsers(token, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetUsers(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.EndGetUsers
            Return MyBase.Channel.EndGetUsers(result)
        End Function
        
        ''' <summary>
        ''' The token is the only element, at index 0.
        ''' </summary>
        Private Function OnBeginGetUsers(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            Return Me.BeginGetUsers(token, callback, asyncState)
        End Function
        
        Private Function OnEndGetUsers(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndGetUsers(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Skips when no handler is attached. Otherwise it copies the posted results and status
        ''' into GetUsersCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetUsersCompleted(ByVal state As Object)
            If (Not (Me.GetUsersCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetUsersCompleted(Me, New GetUsersCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetUsersAsync(ByVal token As String)
            Me.GetUsersAsync(token, Nothing)
        End Sub
        
        ''' <summary>
        ''' The single-element array {token} has to match the one index that OnBeginGetUsers reads.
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
        ''' Sends the token and an Integer userID together and gets a String back.
        ''' </summary>
        Public Function RemoveUser(ByVal token As String, ByVal userID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.RemoveUser
            Return MyBase.Channel.RemoveUser(token, userID)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginRemoveUser(ByVal token As String, ByVal userID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.BeginRemoveUser
            Return MyBase.Channel.BeginRemoveUser(token, userID, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndRemoveUser(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.EndRemoveUser
            Return MyBase.Channel.EndRemoveUser(result)
        End Function
        
        ''' <summary>
        ''' Example: RemoveUserAsync("abc", 42) builds {"abc", 42}, and this method reads "abc" from
        ''' index 0 and 42 from index 1 before calling BeginRemoveUser("abc", 42, ...).
        ''' </summary>
        Private Function OnBeginRemoveUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            ' Element 1 holds a boxed Integer that CType unboxes. The order token-then-userID set
            ' in RemoveUserAsync must not change.
            Dim userID As Integer = CType(inValues(1),Integer)
            Return Me.BeginRemoveUser(token, userID, callback, asyncState)
        End Function
        
        Private Function OnEndRemoveUser(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndRemoveUser(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Skips when no handler is attached. Otherwise it copies the posted results and status
        ''' into RemoveUserCompletedEventArgs.
        ''' </summary>
        Private Sub OnRemoveUserCompleted(ByVal state As Object)
            If (Not (Me.RemoveUserCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs)
                RaiseEvent RemoveUserCompleted(Me, New RemoveUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub RemoveUserAsync(ByVal token As String, ByVal userID As Integer)
            Me.RemoveUserAsync(token, userID, Nothing)
        End Sub
        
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
            ' userID is boxed into the Object array here and unboxed again in OnBeginRemoveUser.
            MyBase.InvokeAsync(Me.onBeginRemoveUserDelegate, New Object() {token, userID}, Me.onEndRemoveUserDelegate, Me.onRemoveUserCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Returns an IntegerType rather than a bare Integer.
        ''' </summary>
        Public Function GetUserGroup(ByVal token As String) As IntegerType Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.GetUserGroup
            Return MyBase.Channel.GetUserGroup(token)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetUserGroup(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.BeginGetUserGroup
            Return MyBase.Channel.BeginGetUserGroup(token, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetUserGroup(ByVal result As System.IAsyncResult) As IntegerType Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.EndGetUserGroup
            Return MyBase.Channel.EndGetUserGroup(result)
        End Function
        
        Private Function OnBeginGetUserGroup(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            Return Me.BeginGetUserGroup(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The IntegerType reply is placed at index 0, where GetUserGroupCompletedEventArgs
        ''' receives it as part of e.Results.
        ''' </summary>
        Private Function OnEndGetUserGroup(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As IntegerType = Me.EndGetUserGroup(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetUserGroupCompleted(ByVal state As Object)
            If (Not (Me.GetUserGroupCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetUserGroupCompleted(Me, New GetUserGroupCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetUserGroupAsync(ByVal token As String)
            Me.GetUserGroupAsync(token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same single token as GetUsersAsync, but the completion raises
        ''' GetUserGroupCompleted.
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
        ''' Three inputs, the token, the user's ID and the new group number, are passed through in
        ''' that order.
        ''' </summary>
        Public Function ChangeUserGroup(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.ChangeUserGroup
            Return MyBase.Channel.ChangeUserGroup(token, userID, newGroup)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginChangeUserGroup(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.BeginChangeUserGroup
            Return MyBase.Channel.BeginChangeUserGroup(token, userID, newGroup, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndChangeUserGroup(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.EndChangeUserGroup
            Return MyBase.Channel.EndChangeUserGroup(result)
        End Function
        
        ''' <summary>
        ''' Example: ChangeUserGroupAsync("abc", 7, 2) builds {"abc", 7, 2}, so userID becomes 7 and
        ''' newGroup becomes 2. Swapping indexes 1 and 2 would still compile and run but send the
        ''' two Integers the wrong way round.
        ''' </summary>
        Private Function OnBeginChangeUserGroup(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            Dim userID As Integer = CType(inValues(1),Integer)
            Dim newGroup As Integer = CType(inValues(2),Integer)
            Return Me.BeginChangeUserGroup(token, userID, newGroup, callback, asyncState)
        End Function
        
        Private Function OnEndChangeUserGroup(ByVal result As System.IAsyncResult) As Object()
            ' The String reply is wrapped at index 0 for ChangeUserGroupCompletedEventArgs.
            Dim retVal As String = Me.EndChangeUserGroup(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnChangeUserGroupCompleted(ByVal state As Object)
            If (Not (Me.ChangeUserGroupCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs)
                RaiseEvent ChangeUserGroupCompleted(Me, New ChangeUserGroupCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub ChangeUserGroupAsync(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer)
            Me.ChangeUserGroupAsync(token, userID, newGroup, Nothing)
        End Sub
        
        ''' <summary>
        ''' The packing order here (token, userID, newGroup) is the contract that
        ''' OnBeginChangeUserGroup's index reads depend on.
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
        ''' Both arguments are Strings, so swapping token and message would compile but send the
        ''' wrong values.
        ''' </summary>
        Public Function SetMOTD(ByVal token As String, ByVal message As String) As String Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.SetMOTD
            Return MyBase.Channel.SetMOTD(token, message)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSetMOTD(ByVal token As String, ByVal message As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.BeginSetMOTD
            Return MyBase.Channel.BeginSetMOTD(token, message, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSetMOTD(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService.EndSetMOTD
            Return MyBase.Channel.EndSetMOTD(result)
        End Function
        
        ''' <summary>
        ''' Index 0 is the token and index 1 the message, in the order SetMOTDAsync packs them.
        ''' </summary>
        Private Function OnBeginSetMOTD(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String = CType(inValues(0),String)
            Dim message As String = CType(inValues(1),String)
            Return Me.BeginSetMOTD(token, message, callback, asyncState)
        End Function
        
        Private Function OnEndSetMOTD(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndSetMOTD(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Skips when no handler is attached. Otherwise it copies the posted results and status
        ''' into SetMOTDCompletedEventArgs.
        ''' </summary>
        Private Sub OnSetMOTDCompleted(ByVal state As Object)
            If (Not (Me.SetMOTDCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntOnlineUserService.ITyranntUserService).InvokeAsyncCompletedEventArgs)
                RaiseEvent SetMOTDCompleted(Me, New SetMOTDCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passing no user state leaves the completed event's UserState as Nothing.
        ''' </summary>
        Public Overloads Sub SetMOTDAsync(ByVal token As String, ByVal message As String)
            Me.SetMOTDAsync(token, message, Nothing)
        End Sub
        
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
            ' Packs {token, message} for OnBeginSetMOTD, and userState is handed unchanged to the
            ' SetMOTDCompletedEventArgs constructor when the call finishes.
            MyBase.InvokeAsync(Me.onBeginSetMOTDDelegate, New Object() {token, message}, Me.onEndSetMOTDDelegate, Me.onSetMOTDCompletedDelegate, userState)
        End Sub
    End Class
    
End Namespace
