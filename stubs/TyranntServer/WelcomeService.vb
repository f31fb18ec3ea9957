' Stand-in for the game's server: the welcome service (version handshake and game files).
Imports System.IO
Imports TyranntWelcomeService

Namespace TyranntServer

    <ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
    Public Class WelcomeService
        Implements IWelcome

        Private ReadOnly Property FilesFolder() As String
            Get
                Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Program.Setting("filesFolder")))
            End Get
        End Property

        ''' <summary>
        ''' A client of another version is told to update, with the server's files listed in
        ''' Message as files/file/name, size and hash (tools.GetFileHash).
        ''' </summary>
        Public Function Hello(ByVal clientMajorVersion As Integer, ByVal clientMinorVersion As Integer, ByVal clientPatch As Integer) As IdentificationType Implements IWelcome.Hello
            Dim reply As New IdentificationType
            reply.ServerVersion = Program.Setting("serverVersion")
            reply.UpdateRequired = (reply.ServerVersion <> clientMajorVersion & "." & clientMinorVersion & "." & clientPatch)
            If reply.UpdateRequired Then
                Dim folder As New DirectoryInfo(FilesFolder)
                reply.Message = <files><%= From f In folder.GetFiles() Where Not f.Name.StartsWith(".")
                                           Select <file><name><%= f.Name %></name><size><%= f.Length %></size><hash><%= tools.GetFileHash(f.FullName) %></hash></file> %></files>.ToString
            Else
                reply.Message = "Welcome"
            End If
            Return reply
        End Function

        ''' <summary>
        ''' Serves a file of the files folder only; any other name is refused.
        ''' </summary>
        Public Function GetFile(ByVal filename As String) As Stream Implements IWelcome.GetFile
            Dim folder As String = FilesFolder.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
            Dim target As String = Path.GetFullPath(Path.Combine(folder, If(filename, "").Replace("\"c, "/"c)))
            If Not target.StartsWith(folder) OrElse Not File.Exists(target) Then
                Throw New FaultException("[#]failed[no such file]")
            End If
            Return File.OpenRead(target)
        End Function
    End Class

End Namespace
