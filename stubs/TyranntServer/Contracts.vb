' Stand-in for the game's server: the three service contracts as the client's proxies call them
' (names, parameter names and actions as in the client's generated interfaces).
Imports TyranntOnlineUserService
Imports TyranntWelcomeService

Namespace TyranntServer

    <ServiceContract(Name:="ITyranntUserService", [Namespace]:="http://tempuri.org/")>
    Public Interface ITyranntUserService
        <OperationContract()> Function Login(ByVal loginData As LoginType) As TokenType
        <OperationContract()> Function Logout(ByVal token As String) As String
        <OperationContract()> Function Register(ByVal registerData As RegisterType) As TokenType
        <OperationContract()> Function ChangePassword(ByVal token As String, ByVal userID As Integer, ByVal newPasword As String) As String
        <OperationContract()> Function GetUsers(ByVal token As String) As String
        <OperationContract()> Function RemoveUser(ByVal token As String, ByVal userID As Integer) As String
        <OperationContract()> Function ChangeUserGroup(ByVal token As String, ByVal userID As Integer, ByVal newGroup As Integer) As String
    End Interface

    <ServiceContract(Name:="ITyranntCharacterService", [Namespace]:="http://tempuri.org/")>
    Public Interface ITyranntCharacterService
        <OperationContract()> Function GetCharacters(ByVal token As String) As String
        <OperationContract()> Function DeleteCharacter(ByVal token As String, ByVal characterID As Integer) As String
        <OperationContract()> Function NewCharacter(ByVal token As String, ByVal name As String) As String
        <OperationContract()> Function GenerateStats(ByVal token As String, ByVal characterID As Integer) As String
        <OperationContract()> Function SelectRace(ByVal token As String, ByVal characterID As Integer, ByVal raceID As Integer, ByVal isMale As Boolean, ByVal imageName As String) As String
        <OperationContract()> Function SelectGuild(ByVal token As String, ByVal characterID As Integer, ByVal guildID As Integer) As String
        <OperationContract()> Function GetCharacterSkills(ByVal token As String, ByVal characterID As Integer) As String
        <OperationContract()> Function GetCharacterItems(ByVal token As String, ByVal characterID As Integer) As String
        <OperationContract()> Function GetRaces(ByVal token As String) As String
        <OperationContract()> Function GetRace(ByVal token As String, ByVal raceID As Integer) As String
        <OperationContract()> Function GetSkills(ByVal token As String) As String
        <OperationContract()> Function GetItems(ByVal token As String) As String
        <OperationContract()> Function GetItem(ByVal token As String, ByVal itemID As Integer) As String
        <OperationContract()> Function GetItemTypes(ByVal token As String) As String
        <OperationContract()> Function GetClasses(ByVal token As String) As String
        <OperationContract()> Function GetClass(ByVal token As String, ByVal classID As Integer) As String
        <OperationContract()> Function GetGuilds(ByVal token As String) As String
        <OperationContract()> Function GetGuild(ByVal token As String, ByVal guildID As Integer) As String
        <OperationContract()> Function AddRace(ByVal token As String, ByVal raceXML As String) As String
        <OperationContract()> Function UpdateRace(ByVal token As String, ByVal raceXML As String) As String
        <OperationContract()> Function DeleteRace(ByVal token As String, ByVal raceID As Integer) As String
        <OperationContract()> Function AddSkill(ByVal token As String, ByVal name As String, ByVal description As String) As String
        <OperationContract()> Function UpdateSkill(ByVal token As String, ByVal skillID As Integer, ByVal name As String, ByVal description As String) As String
        <OperationContract()> Function DeleteSkill(ByVal token As String, ByVal skillID As Integer) As String
        <OperationContract()> Function AddItem(ByVal token As String, ByVal itemXML As String) As String
        <OperationContract()> Function UpdateItem(ByVal token As String, ByVal itemXML As String) As String
        <OperationContract()> Function DeleteItem(ByVal token As String, ByVal itemID As Integer) As String
        <OperationContract()> Function AddClass(ByVal token As String, ByVal classXML As String) As String
        <OperationContract()> Function UpdateClass(ByVal token As String, ByVal classXML As String) As String
        <OperationContract()> Function DeleteClass(ByVal token As String, ByVal classID As Integer) As String
        <OperationContract()> Function AddGuild(ByVal token As String, ByVal guildXML As String) As String
        <OperationContract()> Function UpdateGuild(ByVal token As String, ByVal guildXML As String) As String
        <OperationContract()> Function DeleteGuild(ByVal token As String, ByVal guildID As Integer) As String
    End Interface

    <ServiceContract(Name:="IWelcome", [Namespace]:="http://tempuri.org/")>
    Public Interface IWelcome
        <OperationContract()> Function Hello(ByVal clientMajorVersion As Integer, ByVal clientMinorVersion As Integer, ByVal clientPatch As Integer) As IdentificationType
        <OperationContract()> Function GetFile(ByVal filename As String) As System.IO.Stream
    End Interface

End Namespace
