' Declares the service contract that the updater's WCF client proxy uses to talk to the welcome
' service. Each operation is bound to a fixed SOAP action and reply action, and these must match
' the service's for calls to succeed. Hello sends the client's major, minor and patch numbers and
' gets back an IdentificationType. GetFile returns a raw stream, which the updater form reads to
' build a local copy. The other operations carry plain strings and a size, and return strings.
Namespace TyranntWelcomeService
    
    ''' <summary>
    ''' ConfigurationName is the contract name the client looks up in the application configuration
    ''' to find its endpoint, so renaming it there or here breaks that lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="TyranntWelcomeService.IWelcome")>  _
    Public Interface IWelcome
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWelcome/Hello", ReplyAction:="http://tempuri.org/IWelcome/HelloResponse")>  _
        Function Hello(ByVal clientMajorVersion As Integer, ByVal clientMinorVersion As Integer, ByVal clientPatch As Integer) As TyranntUpdater.TyranntWelcomeService.IdentificationType
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWelcome/GetFile", ReplyAction:="http://tempuri.org/IWelcome/GetFileResponse")>  _
        Function GetFile(ByVal filename As String) As System.IO.Stream
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWelcome/GetFiles", ReplyAction:="http://tempuri.org/IWelcome/GetFilesResponse")>  _
        Function GetFiles(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWelcome/PutFile", ReplyAction:="http://tempuri.org/IWelcome/PutFileResponse")>  _
        Function PutFile(ByVal uploadStream As System.IO.Stream) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWelcome/PreloadFile", ReplyAction:="http://tempuri.org/IWelcome/PreloadFileResponse")>  _
        Function PreloadFile(ByVal token As String, ByVal filename As String, ByVal size As Long) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWelcome/DeleteFile", ReplyAction:="http://tempuri.org/IWelcome/DeleteFileResponse")>  _
        Function DeleteFile(ByVal token As String, ByVal filename As String) As String
    End Interface
    
End Namespace
