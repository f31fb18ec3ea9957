' Declares the client-side WCF contract for the welcome service: a version handshake, plus file
' listing, download, upload, pre-registration and deletion. Each operation is a blocking call
' paired with a Begin/End asynchronous form. GetFile and PutFile move file content as a Stream,
' while the other operations exchange strings or an IdentificationType. Hello, GetFile and PutFile
' carry no token; GetFiles, PreloadFile and DeleteFile take one as their first argument.
Option Strict On
Option Explicit On


Namespace TyranntWelcomeService
    
    ''' <summary>
    ''' The client configuration's endpoint must name this ConfigurationName to bind to the
    ''' contract.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="TyranntWelcomeService.IWelcome"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")> _
    Public Interface IWelcome
        
        ''' <summary>
        ''' Sends the client version as three separate Integers in the order major, minor, patch,
        ''' with no token. Reordering the arguments compiles but reports a different version.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWelcome/Hello", ReplyAction:="http://tempuri.org/IWelcome/HelloResponse")> _
        Function Hello(ByVal clientMajorVersion As Integer, ByVal clientMinorVersion As Integer, ByVal clientPatch As Integer) As IdentificationType
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IWelcome/Hello", ReplyAction:="http://tempuri.org/IWelcome/HelloResponse")> _
        Function BeginHello(ByVal clientMajorVersion As Integer, ByVal clientMinorVersion As Integer, ByVal clientPatch As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndHello(ByVal result As System.IAsyncResult) As IdentificationType
        
        ''' <summary>
        ''' Takes only a filename and no token. The reply is a Stream that the caller owns; it
        ''' should be read and then closed, because an open stream keeps the underlying transfer
        ''' open.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWelcome/GetFile", ReplyAction:="http://tempuri.org/IWelcome/GetFileResponse")> _
        Function GetFile(ByVal filename As String) As System.IO.Stream
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IWelcome/GetFile", ReplyAction:="http://tempuri.org/IWelcome/GetFileResponse")> _
        Function BeginGetFile(ByVal filename As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Hands back the same Stream as the synchronous GetFile, with the same duty to close it
        ''' after reading.
        ''' </summary>
        Function EndGetFile(ByVal result As System.IAsyncResult) As System.IO.Stream
        
        ''' <summary>
        ''' Lists files for a token and returns them as one String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWelcome/GetFiles", ReplyAction:="http://tempuri.org/IWelcome/GetFilesResponse")> _
        Function GetFiles(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IWelcome/GetFiles", ReplyAction:="http://tempuri.org/IWelcome/GetFilesResponse")> _
        Function BeginGetFiles(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetFiles(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' The Stream is the only parameter, since WCF carries a streamed body as the sole content
        ''' of the message. No filename, size or token travels with the upload; in this contract,
        ''' PreloadFile is the operation that carries those.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWelcome/PutFile", ReplyAction:="http://tempuri.org/IWelcome/PutFileResponse")> _
        Function PutFile(ByVal uploadStream As System.IO.Stream) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IWelcome/PutFile", ReplyAction:="http://tempuri.org/IWelcome/PutFileResponse")> _
        Function BeginPutFile(ByVal uploadStream As System.IO.Stream, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndPutFile(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' size is a Long, so file lengths above the 2,147,483,647-byte limit of an Integer can be
        ''' sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWelcome/PreloadFile", ReplyAction:="http://tempuri.org/IWelcome/PreloadFileResponse")> _
        Function PreloadFile(ByVal token As String, ByVal filename As String, ByVal size As Long) As String
        
        ''' <summary>
        ''' The caller passes the token, filename and size first, then the callback and asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IWelcome/PreloadFile", ReplyAction:="http://tempuri.org/IWelcome/PreloadFileResponse")> _
        Function BeginPreloadFile(ByVal token As String, ByVal filename As String, ByVal size As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndPreloadFile(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Deletes a file by name with the token and returns a String reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWelcome/DeleteFile", ReplyAction:="http://tempuri.org/IWelcome/DeleteFileResponse")> _
        Function DeleteFile(ByVal token As String, ByVal filename As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IWelcome/DeleteFile", ReplyAction:="http://tempuri.org/IWelcome/DeleteFileResponse")> _
        Function BeginDeleteFile(ByVal token As String, ByVal filename As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes BeginDeleteFile, returning the reply or rethrowing the failure of that call.
        ''' </summary>
        Function EndDeleteFile(ByVal result As System.IAsyncResult) As String
    End Interface
    
End Namespace
