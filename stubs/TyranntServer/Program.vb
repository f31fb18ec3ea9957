' Stand-in for the game's server, which is not in this repository: hosts the user, character and
' welcome services over basicHttpBinding on the host and ports of TyranntServer.exe.config, with
' all data in memory, until the process is stopped.
Imports System.Configuration
Imports System.Threading

Namespace TyranntServer

    Public Module Program

        Public Function Setting(ByVal key As String) As String
            Return ConfigurationManager.AppSettings(key)
        End Function

        Public Sub Main()
            SyncLock GameData.Lock
                GameData.Users.Add(New UserAccount With {.ID = GameData.NextID(), .Username = "admin", .UserAlias = "admin",
                                                         .Password = tools.EncryptPassword(Setting("adminPassword")), .Email = "admin@localhost", .Group = 1})
            End SyncLock
            ' Mono's WCF server stalls a second request for seconds with the default pool size.
            ThreadPool.SetMinThreads(16, 16)
            Dim hosts As New List(Of ServiceHost)
            hosts.Add(Open(New UserService, GetType(ITyranntUserService), "userPort", "TyranntUserService"))
            hosts.Add(Open(New CharacterService, GetType(ITyranntCharacterService), "characterPort", "TyranntCharacterService"))
            hosts.Add(Open(New WelcomeService, GetType(IWelcome), "welcomePort", "TyranntWelcomeService"))
            For Each host In hosts
                Console.WriteLine("listening on " & host.BaseAddresses(0).ToString)
            Next
            Thread.Sleep(Timeout.Infinite)
        End Sub

        ''' <summary>
        ''' One ServiceHost for each service: Mono's WCF takes one endpoint a host.
        ''' </summary>
        Private Function Open(ByVal service As Object, ByVal contract As Type, ByVal portKey As String, ByVal path As String) As ServiceHost
            Dim address As New Uri("http://" & Setting("host") & ":" & Setting(portKey) & "/" & path)
            Dim binding As New BasicHttpBinding
            binding.MaxReceivedMessageSize = 64 * 1024 * 1024
            binding.ReaderQuotas.MaxStringContentLength = 16 * 1024 * 1024
            Dim host As New ServiceHost(service, address)
            host.AddServiceEndpoint(contract, binding, "")
            host.Open()
            Return host
        End Function
    End Module

End Namespace
