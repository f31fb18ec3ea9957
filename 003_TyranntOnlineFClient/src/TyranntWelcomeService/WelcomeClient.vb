' Exposes the IWelcome service operations (Hello, GetFile, GetFiles, PutFile, PreloadFile,
' DeleteFile) to callers in three styles: blocking calls, Begin/End pairs, and event-based Async
' methods. Each blocking or Begin/End member forwards straight to the base class Channel. Each
' Async method packs its arguments into an Object array and passes the base InvokeAsync three
' delegates: one unpacks the array and calls Begin, one calls End and wraps the result in an
' array, and one raises the matching Completed event. The delegates are cached per instance in
' private fields, and the event's arguments are built from the base completion arguments.
Namespace TyranntWelcomeService
''' <summary>
''' The class keeps no state except the cached delegates and event handlers. Because every operation
''' goes through MyBase.Channel, channel opening and faulting are handled by the base class, not
''' here.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")> _
Public Class WelcomeClient
    Inherits QueuedClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome)
    Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome

    ''' <summary>
    ''' The three fields per operation (begin, end, completed) start as Nothing and are filled on
    ''' the first Async call for that operation. Later calls reuse the same delegate instances
    ''' instead of allocating new ones.
    ''' </summary>
    Private onBeginHelloDelegate As BeginOperationDelegate

    Private onEndHelloDelegate As EndOperationDelegate

    ''' <summary>
    ''' This callback receives the base class completion state as Object, which is why
    ''' OnHelloCompleted casts it before use.
    ''' </summary>
    Private onHelloCompletedDelegate As System.Threading.SendOrPostCallback

    Private onBeginGetFileDelegate As BeginOperationDelegate

    Private onEndGetFileDelegate As EndOperationDelegate

    Private onGetFileCompletedDelegate As System.Threading.SendOrPostCallback

    Private onBeginGetFilesDelegate As BeginOperationDelegate

    Private onEndGetFilesDelegate As EndOperationDelegate

    Private onGetFilesCompletedDelegate As System.Threading.SendOrPostCallback

    Private onBeginPutFileDelegate As BeginOperationDelegate

    Private onEndPutFileDelegate As EndOperationDelegate

    Private onPutFileCompletedDelegate As System.Threading.SendOrPostCallback

    Private onBeginPreloadFileDelegate As BeginOperationDelegate

    Private onEndPreloadFileDelegate As EndOperationDelegate

    Private onPreloadFileCompletedDelegate As System.Threading.SendOrPostCallback

    Private onBeginDeleteFileDelegate As BeginOperationDelegate

    Private onEndDeleteFileDelegate As EndOperationDelegate

    Private onDeleteFileCompletedDelegate As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Each constructor only forwards its arguments to the matching base constructor, so endpoint
    ''' selection (default config, named config, config plus address override, or an explicit
    ''' binding) is decided entirely by the base.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub

    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub

    ''' <summary>
    ''' Each Completed event is raised only from its OnXCompleted method, so it fires only for calls
    ''' started through the matching XAsync method and never for the blocking or Begin/End forms.
    ''' </summary>
    Public Event HelloCompleted As System.EventHandler(Of HelloCompletedEventArgs)

    Public Event GetFileCompleted As System.EventHandler(Of GetFileCompletedEventArgs)

    Public Event GetFilesCompleted As System.EventHandler(Of GetFilesCompletedEventArgs)

    Public Event PutFileCompleted As System.EventHandler(Of PutFileCompletedEventArgs)

    Public Event PreloadFileCompleted As System.EventHandler(Of PreloadFileCompletedEventArgs)

    Public Event DeleteFileCompleted As System.EventHandler(Of DeleteFileCompletedEventArgs)

    ''' <summary>
    ''' Blocks until the service replies; any exception raised by the channel call reaches the
    ''' caller unchanged.
    ''' </summary>
    Public Function Hello(ByVal clientMajorVersion As Integer, ByVal clientMinorVersion As Integer, ByVal clientPatch As Integer) As TyranntOnlineFClient.TyranntWelcomeService.IdentificationType Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.Hello
        Return MyBase.Channel.Hello(clientMajorVersion, clientMinorVersion, clientPatch)
    End Function

    ''' <summary>
    ''' Standard APM pair: the IAsyncResult returned here must be passed to EndHello, which returns
    ''' the IdentificationType or rethrows the call's failure.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function BeginHello(ByVal clientMajorVersion As Integer, ByVal clientMinorVersion As Integer, ByVal clientPatch As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.BeginHello
        Return MyBase.Channel.BeginHello(clientMajorVersion, clientMinorVersion, clientPatch, callback, asyncState)
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function EndHello(ByVal result As System.IAsyncResult) As TyranntOnlineFClient.TyranntWelcomeService.IdentificationType Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.EndHello
        Return MyBase.Channel.EndHello(result)
    End Function

    ''' <summary>
    ''' Unpacks the array built in HelloAsync by position. For example, HelloAsync(1, 2, 0) packs
    ''' {1, 2, 0}, so major=1, minor=2, patch=0. Reordering either side silently swaps the version
    ''' parts, because all three are Integer and no cast would fail.
    ''' </summary>
    Private Function OnBeginHello(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim clientMajorVersion As Integer = CType(inValues(0), Integer)
        Dim clientMinorVersion As Integer = CType(inValues(1), Integer)
        Dim clientPatch As Integer = CType(inValues(2), Integer)
        Return Me.BeginHello(clientMajorVersion, clientMinorVersion, clientPatch, callback, asyncState)
    End Function

    ''' <summary>
    ''' The single result goes into a one-element array, so the completed event arguments find the
    ''' IdentificationType at Results(0).
    ''' </summary>
    Private Function OnEndHello(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As TyranntOnlineFClient.TyranntWelcomeService.IdentificationType = Me.EndHello(result)
        Return New Object() {retVal}
    End Function

    ''' <summary>
    ''' Runs as the completion callback passed to InvokeAsync, and translates the generic base
    ''' completion arguments into the operation-specific HelloCompletedEventArgs.
    ''' </summary>
    Private Sub OnHelloCompleted(ByVal state As Object)
        ' HelloCompletedEvent is the compiler-generated backing field of the HelloCompleted event.
        ' It is Nothing when no handler is attached, in which case the result is dropped without
        ' building any event arguments.
        If (Not (Me.HelloCompletedEvent) Is Nothing) Then
            ' The cast assumes InvokeAsync hands back its InvokeAsyncCompletedEventArgs. Any other
            ' state object would make CType throw InvalidCastException.
            Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome).InvokeAsyncCompletedEventArgs)
            ' Error and Cancelled are passed through with the results, so handlers should check
            ' them before reading any result, since Results may not hold a value when the call
            ' failed.
            RaiseEvent HelloCompleted(Me, New HelloCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload: passes Nothing as userState, so handlers of overlapping calls cannot
    ''' tell them apart by UserState.
    ''' </summary>
    Public Overloads Sub HelloAsync(ByVal clientMajorVersion As Integer, ByVal clientMinorVersion As Integer, ByVal clientPatch As Integer)
        Me.HelloAsync(clientMajorVersion, clientMinorVersion, clientPatch, Nothing)
    End Sub

    ''' <summary>
    ''' The delegate fields must be set before InvokeAsync runs, because all three are passed into
    ''' it. Filling them lazily here is the only place that happens.
    ''' </summary>
    Public Overloads Sub HelloAsync(ByVal clientMajorVersion As Integer, ByVal clientMinorVersion As Integer, ByVal clientPatch As Integer, ByVal userState As Object)
        If (Me.onBeginHelloDelegate Is Nothing) Then
            Me.onBeginHelloDelegate = AddressOf Me.OnBeginHello
        End If
        If (Me.onEndHelloDelegate Is Nothing) Then
            Me.onEndHelloDelegate = AddressOf Me.OnEndHello
        End If
        If (Me.onHelloCompletedDelegate Is Nothing) Then
            Me.onHelloCompletedDelegate = AddressOf Me.OnHelloCompleted
        End If
        ' Argument order in this array defines the indices that OnBeginHello reads. userState is
        ' not placed in the array; it travels separately and comes back as e.UserState.
        MyBase.InvokeAsync(Me.onBeginHelloDelegate, New Object() {clientMajorVersion, clientMinorVersion, clientPatch}, Me.onEndHelloDelegate, Me.onHelloCompletedDelegate, userState)
    End Sub

    ''' <summary>
    ''' Returns the service's stream for the named file directly from the channel; reading and
    ''' closing it is left to the caller.
    ''' </summary>
    Public Function GetFile(ByVal filename As String) As System.IO.Stream Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.GetFile
        Return MyBase.Channel.GetFile(filename)
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function BeginGetFile(ByVal filename As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.BeginGetFile
        Return MyBase.Channel.BeginGetFile(filename, callback, asyncState)
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function EndGetFile(ByVal result As System.IAsyncResult) As System.IO.Stream Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.EndGetFile
        Return MyBase.Channel.EndGetFile(result)
    End Function

    ''' <summary>
    ''' Expects exactly one element, the filename. A non-String element would make CType throw
    ''' before any request is sent.
    ''' </summary>
    Private Function OnBeginGetFile(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim filename As String = CType(inValues(0), String)
        Return Me.BeginGetFile(filename, callback, asyncState)
    End Function

    ''' <summary>
    ''' Wraps the returned Stream as Results(0) for GetFileCompletedEventArgs.
    ''' </summary>
    Private Function OnEndGetFile(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As System.IO.Stream = Me.EndGetFile(result)
        Return New Object() {retVal}
    End Function

    ''' <summary>
    ''' Same pattern as OnHelloCompleted: handler check, cast of the base state, then construction
    ''' of the operation-specific arguments.
    ''' </summary>
    Private Sub OnGetFileCompleted(ByVal state As Object)
        If (Not (Me.GetFileCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome).InvokeAsyncCompletedEventArgs)
            RaiseEvent GetFileCompleted(Me, New GetFileCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub

    Public Overloads Sub GetFileAsync(ByVal filename As String)
        Me.GetFileAsync(filename, Nothing)
    End Sub

    ''' <summary>
    ''' Same lazy delegate setup as HelloAsync, but the single filename is the whole argument array.
    ''' </summary>
    Public Overloads Sub GetFileAsync(ByVal filename As String, ByVal userState As Object)
        If (Me.onBeginGetFileDelegate Is Nothing) Then
            Me.onBeginGetFileDelegate = AddressOf Me.OnBeginGetFile
        End If
        If (Me.onEndGetFileDelegate Is Nothing) Then
            Me.onEndGetFileDelegate = AddressOf Me.OnEndGetFile
        End If
        If (Me.onGetFileCompletedDelegate Is Nothing) Then
            Me.onGetFileCompletedDelegate = AddressOf Me.OnGetFileCompleted
        End If
        ' The filename is the only entry in the array, so OnBeginGetFile reads it from index 0.
        MyBase.InvokeAsync(Me.onBeginGetFileDelegate, New Object() {filename}, Me.onEndGetFileDelegate, Me.onGetFileCompletedDelegate, userState)
    End Sub

    ''' <summary>
    ''' Takes only a token and returns a String result from the service as-is, with no parsing on
    ''' the client side.
    ''' </summary>
    Public Function GetFiles(ByVal token As String) As String Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.GetFiles
        Return MyBase.Channel.GetFiles(token)
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function BeginGetFiles(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.BeginGetFiles
        Return MyBase.Channel.BeginGetFiles(token, callback, asyncState)
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function EndGetFiles(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.EndGetFiles
        Return MyBase.Channel.EndGetFiles(result)
    End Function

    ''' <summary>
    ''' Index 0 holds the token placed there by GetFilesAsync.
    ''' </summary>
    Private Function OnBeginGetFiles(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim token As String = CType(inValues(0), String)
        Return Me.BeginGetFiles(token, callback, asyncState)
    End Function

    ''' <summary>
    ''' The String result becomes Results(0) of GetFilesCompletedEventArgs.
    ''' </summary>
    Private Function OnEndGetFiles(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As String = Me.EndGetFiles(result)
        Return New Object() {retVal}
    End Function

    ''' <summary>
    ''' Skipped entirely when GetFilesCompleted has no subscribers.
    ''' </summary>
    Private Sub OnGetFilesCompleted(ByVal state As Object)
        If (Not (Me.GetFilesCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome).InvokeAsyncCompletedEventArgs)
            RaiseEvent GetFilesCompleted(Me, New GetFilesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub

    Public Overloads Sub GetFilesAsync(ByVal token As String)
        Me.GetFilesAsync(token, Nothing)
    End Sub

    ''' <summary>
    ''' Delegates are cached separately per operation, so running GetFilesAsync never creates or
    ''' touches the fields of other operations.
    ''' </summary>
    Public Overloads Sub GetFilesAsync(ByVal token As String, ByVal userState As Object)
        If (Me.onBeginGetFilesDelegate Is Nothing) Then
            Me.onBeginGetFilesDelegate = AddressOf Me.OnBeginGetFiles
        End If
        If (Me.onEndGetFilesDelegate Is Nothing) Then
            Me.onEndGetFilesDelegate = AddressOf Me.OnEndGetFiles
        End If
        If (Me.onGetFilesCompletedDelegate Is Nothing) Then
            Me.onGetFilesCompletedDelegate = AddressOf Me.OnGetFilesCompleted
        End If
        MyBase.InvokeAsync(Me.onBeginGetFilesDelegate, New Object() {token}, Me.onEndGetFilesDelegate, Me.onGetFilesCompletedDelegate, userState)
    End Sub

    ''' <summary>
    ''' The upload stream is handed to the channel as-is, and the String result the channel returns
    ''' is passed straight back.
    ''' </summary>
    Public Function PutFile(ByVal uploadStream As System.IO.Stream) As String Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.PutFile
        Return MyBase.Channel.PutFile(uploadStream)
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function BeginPutFile(ByVal uploadStream As System.IO.Stream, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.BeginPutFile
        Return MyBase.Channel.BeginPutFile(uploadStream, callback, asyncState)
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function EndPutFile(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.EndPutFile
        Return MyBase.Channel.EndPutFile(result)
    End Function

    ''' <summary>
    ''' The stream object itself travels through the Object array, so the same instance given to
    ''' PutFileAsync reaches BeginPutFile.
    ''' </summary>
    Private Function OnBeginPutFile(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim uploadStream As System.IO.Stream = CType(inValues(0), System.IO.Stream)
        Return Me.BeginPutFile(uploadStream, callback, asyncState)
    End Function

    ''' <summary>
    ''' The single String result is wrapped so PutFileCompletedEventArgs can read it from
    ''' Results(0).
    ''' </summary>
    Private Function OnEndPutFile(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As String = Me.EndPutFile(result)
        Return New Object() {retVal}
    End Function

    ''' <summary>
    ''' Builds PutFileCompletedEventArgs from the base completion state only when a handler is
    ''' attached.
    ''' </summary>
    Private Sub OnPutFileCompleted(ByVal state As Object)
        If (Not (Me.PutFileCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome).InvokeAsyncCompletedEventArgs)
            RaiseEvent PutFileCompleted(Me, New PutFileCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub

    Public Overloads Sub PutFileAsync(ByVal uploadStream As System.IO.Stream)
        Me.PutFileAsync(uploadStream, Nothing)
    End Sub

    ''' <summary>
    ''' The stream passed here is only referenced by the argument array and is not read until
    ''' OnBeginPutFile runs. Changing or closing it between this call and that point affects what
    ''' gets sent.
    ''' </summary>
    Public Overloads Sub PutFileAsync(ByVal uploadStream As System.IO.Stream, ByVal userState As Object)
        If (Me.onBeginPutFileDelegate Is Nothing) Then
            Me.onBeginPutFileDelegate = AddressOf Me.OnBeginPutFile
        End If
        If (Me.onEndPutFileDelegate Is Nothing) Then
            Me.onEndPutFileDelegate = AddressOf Me.OnEndPutFile
        End If
        If (Me.onPutFileCompletedDelegate Is Nothing) Then
            Me.onPutFileCompletedDelegate = AddressOf Me.OnPutFileCompleted
        End If
        MyBase.InvokeAsync(Me.onBeginPutFileDelegate, New Object() {uploadStream}, Me.onEndPutFileDelegate, Me.onPutFileCompletedDelegate, userState)
    End Sub

    ''' <summary>
    ''' Sends the token, filename and size together in a single call and returns the service's
    ''' String result without checking it.
    ''' </summary>
    Public Function PreloadFile(ByVal token As String, ByVal filename As String, ByVal size As Long) As String Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.PreloadFile
        Return MyBase.Channel.PreloadFile(token, filename, size)
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function BeginPreloadFile(ByVal token As String, ByVal filename As String, ByVal size As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.BeginPreloadFile
        Return MyBase.Channel.BeginPreloadFile(token, filename, size, callback, asyncState)
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function EndPreloadFile(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.EndPreloadFile
        Return MyBase.Channel.EndPreloadFile(result)
    End Function

    ''' <summary>
    ''' Three positional values: token at 0, filename at 1, size at 2, matching the array built in
    ''' PreloadFileAsync.
    ''' </summary>
    Private Function OnBeginPreloadFile(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim token As String = CType(inValues(0), String)
        Dim filename As String = CType(inValues(1), String)
        ' size is boxed as Long when the array is built, so this conversion unboxes it without any
        ' narrowing. For example, a size of 5000000000 survives intact.
        Dim size As Long = CType(inValues(2), Long)
        Return Me.BeginPreloadFile(token, filename, size, callback, asyncState)
    End Function

    ''' <summary>
    ''' Wraps the String result as the one element of Results.
    ''' </summary>
    Private Function OnEndPreloadFile(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As String = Me.EndPreloadFile(result)
        Return New Object() {retVal}
    End Function

    ''' <summary>
    ''' Uses the PreloadFileCompletedEvent backing field to skip the work when nobody is listening.
    ''' </summary>
    Private Sub OnPreloadFileCompleted(ByVal state As Object)
        If (Not (Me.PreloadFileCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome).InvokeAsyncCompletedEventArgs)
            RaiseEvent PreloadFileCompleted(Me, New PreloadFileCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the full overload with no userState.
    ''' </summary>
    Public Overloads Sub PreloadFileAsync(ByVal token As String, ByVal filename As String, ByVal size As Long)
        Me.PreloadFileAsync(token, filename, size, Nothing)
    End Sub

    Public Overloads Sub PreloadFileAsync(ByVal token As String, ByVal filename As String, ByVal size As Long, ByVal userState As Object)
        If (Me.onBeginPreloadFileDelegate Is Nothing) Then
            Me.onBeginPreloadFileDelegate = AddressOf Me.OnBeginPreloadFile
        End If
        If (Me.onEndPreloadFileDelegate Is Nothing) Then
            Me.onEndPreloadFileDelegate = AddressOf Me.OnEndPreloadFile
        End If
        If (Me.onPreloadFileCompletedDelegate Is Nothing) Then
            Me.onPreloadFileCompletedDelegate = AddressOf Me.OnPreloadFileCompleted
        End If
        ' The order {token, filename, size} must stay aligned with the indices read in
        ' OnBeginPreloadFile. Swapping token and filename would not fail a cast, because both are
        ' String.
        MyBase.InvokeAsync(Me.onBeginPreloadFileDelegate, New Object() {token, filename, size}, Me.onEndPreloadFileDelegate, Me.onPreloadFileCompletedDelegate, userState)
    End Sub

    ''' <summary>
    ''' Sends the token and the filename together and returns the service's String reply unchanged.
    ''' </summary>
    Public Function DeleteFile(ByVal token As String, ByVal filename As String) As String Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.DeleteFile
        Return MyBase.Channel.DeleteFile(token, filename)
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function BeginDeleteFile(ByVal token As String, ByVal filename As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.BeginDeleteFile
        Return MyBase.Channel.BeginDeleteFile(token, filename, callback, asyncState)
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function EndDeleteFile(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntWelcomeService.IWelcome.EndDeleteFile
        Return MyBase.Channel.EndDeleteFile(result)
    End Function

    ''' <summary>
    ''' token is read from index 0 and filename from index 1. Both are String, so a swapped order in
    ''' DeleteFileAsync would go unnoticed at runtime.
    ''' </summary>
    Private Function OnBeginDeleteFile(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim token As String = CType(inValues(0), String)
        Dim filename As String = CType(inValues(1), String)
        Return Me.BeginDeleteFile(token, filename, callback, asyncState)
    End Function

    ''' <summary>
    ''' The String reply becomes Results(0) of DeleteFileCompletedEventArgs.
    ''' </summary>
    Private Function OnEndDeleteFile(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As String = Me.EndDeleteFile(result)
        Return New Object() {retVal}
    End Function

    ''' <summary>
    ''' Last of the six completion translators; it follows the same check-cast-raise sequence as the
    ''' others.
    ''' </summary>
    Private Sub OnDeleteFileCompleted(ByVal state As Object)
        If (Not (Me.DeleteFileCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of TyranntOnlineFClient.TyranntWelcomeService.IWelcome).InvokeAsyncCompletedEventArgs)
            RaiseEvent DeleteFileCompleted(Me, New DeleteFileCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub

    Public Overloads Sub DeleteFileAsync(ByVal token As String, ByVal filename As String)
        Me.DeleteFileAsync(token, filename, Nothing)
    End Sub

    ''' <summary>
    ''' Same lazy setup as the other Async methods, with the two-element argument array below.
    ''' </summary>
    Public Overloads Sub DeleteFileAsync(ByVal token As String, ByVal filename As String, ByVal userState As Object)
        If (Me.onBeginDeleteFileDelegate Is Nothing) Then
            Me.onBeginDeleteFileDelegate = AddressOf Me.OnBeginDeleteFile
        End If
        If (Me.onEndDeleteFileDelegate Is Nothing) Then
            Me.onEndDeleteFileDelegate = AddressOf Me.OnEndDeleteFile
        End If
        If (Me.onDeleteFileCompletedDelegate Is Nothing) Then
            Me.onDeleteFileCompletedDelegate = AddressOf Me.OnDeleteFileCompleted
        End If
        ' userState is passed through to InvokeAsync and comes back in e.UserState, which lets a
        ' handler tell which of several pending deletes has finished.
        MyBase.InvokeAsync(Me.onBeginDeleteFileDelegate, New Object() {token, filename}, Me.onEndDeleteFileDelegate, Me.onDeleteFileCompletedDelegate, userState)
    End Sub

End Class
End Namespace
