Namespace TyranntWelcomeService

    ''' <summary>
    ''' Client proxy for IWelcome, with the one call the updater makes; the endpoint comes from
    ''' TyranntUpdater.exe.config.
    ''' </summary>
    Public Class WelcomeClient
        Inherits System.ServiceModel.ClientBase(Of IWelcome)

        Public Function GetFile(ByVal filename As String) As System.IO.Stream
            Return MyBase.Channel.GetFile(filename)
        End Function
    End Class

End Namespace
