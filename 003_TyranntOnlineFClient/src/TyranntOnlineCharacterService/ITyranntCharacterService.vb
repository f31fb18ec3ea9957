' Declares the WCF service contract a client uses to manage characters and the game catalogue. For
' characters it lists, reads, creates and deletes them and generates their stats, race and guild
' choice; for races, skills, items, classes and guilds it lists, adds, updates and deletes them.
' Each operation is declared as a blocking method and as a Begin/End pair marked AsyncPattern, and
' both forms carry the same Action, so they describe one request/reply exchange. Every request
' starts with a token string and every reply is a single String, so how results are laid out is
' decided by the service, not by this interface.
Option Strict On
Option Explicit On


Namespace TyranntOnlineCharacterService
    
    ''' <summary>
    ''' ConfigurationName is the name a client endpoint's contract setting must carry for a channel
    ''' or proxy built on this interface to find its address and binding in configuration. Changing
    ''' it here without changing the configuration leaves the endpoint unresolved. No Namespace is
    ''' given, so the contract takes the default namespace. That is why every Action below is built
    ''' from that default, then the interface name, then the operation name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="TyranntOnlineCharacterService.ITyranntCharacterService")>  _
    Public Interface ITyranntCharacterService
        
        ''' <summary>
        ''' The service dispatches incoming requests by Action and tags replies with ReplyAction,
        ''' which is the Action with Response appended. For this operation the Action is the default
        ''' namespace followed by ITyranntCharacterService/GetCharacters, and the reply is
        ''' GetCharactersResponse. These strings must stay identical to the service side or the
        ''' request is not matched to an operation. The blocking form returns only when the reply
        ''' arrives, or throws when the call faults or times out.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetCharacters", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetCharactersResponse")>  _
        Function GetCharacters(ByVal token As String) As String
        
        ''' <summary>
        ''' AsyncPattern:=true makes this the start of the same GetCharacters exchange rather than a
        ''' second operation. It sends the request and returns an IAsyncResult at once, the callback
        ''' is invoked when the reply is ready, and asyncState comes back through the result's
        ''' AsyncState. The callback and asyncState stay on the client and are not part of the
        ''' message, so only token is sent, exactly as in the blocking form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetCharacters", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetCharactersResponse")>  _
        Function BeginGetCharacters(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' End methods carry no OperationContract attribute, because the AsyncPattern on the
        ''' matching Begin already declares the operation for both halves. Pass it the IAsyncResult
        ''' returned by BeginGetCharacters on the same channel. It returns the reply String, and any
        ''' fault or communication error from the call is raised here rather than from Begin.
        ''' </summary>
        Function EndGetCharacters(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' characterID travels as an Integer message part named after the parameter, and the same
        ''' naming applies to every parameter in this interface. Renaming one therefore changes the
        ''' element the service looks for, even though callers in this code would still compile.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetCharacter", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetCharacterResponse")>  _
        Function GetCharacter(ByVal token As String, ByVal characterID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetCharacter", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetCharacterResponse")>  _
        Function BeginGetCharacter(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Each Begin call should be matched by exactly one End call even when the reply is not
        ''' needed. End is where the exchange is completed and where its errors are seen, so
        ''' skipping it hides failures.
        ''' </summary>
        Function EndGetCharacter(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Delete, add and update operations return a String just like the reads. No FaultContract
        ''' is declared anywhere in this interface, so service-side errors arrive as untyped faults,
        ''' and the returned String is the only typed outcome the caller gets.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/DeleteCharacter", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteCharacterResponse")>  _
        Function DeleteCharacter(ByVal token As String, ByVal characterID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/DeleteCharacter", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteCharacterResponse")>  _
        Function BeginDeleteCharacter(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDeleteCharacter(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' NewCharacter is the only character operation that takes a name and no characterID. The
        ''' identifier that GenerateStats, SelectRace, SelectGuild and the other per-character calls
        ''' need can therefore come back only through a reply String, from this call or from
        ''' GetCharacters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/NewCharacter", ReplyAction:="http://tempuri.org/ITyranntCharacterService/NewCharacterResponse")>  _
        Function NewCharacter(ByVal token As String, ByVal name As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/NewCharacter", ReplyAction:="http://tempuri.org/ITyranntCharacterService/NewCharacterResponse")>  _
        Function BeginNewCharacter(ByVal token As String, ByVal name As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndNewCharacter(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' GenerateStats, SelectRace and SelectGuild each act on one existing character by
        ''' characterID and are separate requests. This contract imposes no order among them; any
        ''' required sequence is enforced, if at all, by the service and shows up only in its reply
        ''' String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GenerateStats", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GenerateStatsResponse")>  _
        Function GenerateStats(ByVal token As String, ByVal characterID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GenerateStats", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GenerateStatsResponse")>  _
        Function BeginGenerateStats(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGenerateStats(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' SelectRace sends raceID, isMale and imageName together with characterID in one message.
        ''' The race, the sex flag and the image name therefore reach the service as a single
        ''' request rather than as separate calls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/SelectRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/SelectRaceResponse")>  _
        Function SelectRace(ByVal token As String, ByVal characterID As Integer, ByVal raceID As Integer, ByVal isMale As Boolean, ByVal imageName As String) As String
        
        ''' <summary>
        ''' Keep the operation's parameters identical to SelectRace and in the same order, with
        ''' callback and asyncState appended last, since both forms describe one request message.
        ''' Adding or reordering a parameter in only one of them breaks that pairing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/SelectRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/SelectRaceResponse")>  _
        Function BeginSelectRace(ByVal token As String, ByVal characterID As Integer, ByVal raceID As Integer, ByVal isMale As Boolean, ByVal imageName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSelectRace(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' SelectGuild is the narrowest of the per-character set-up calls, sending only characterID
        ''' and guildID besides the token. Nothing in its signature ties the guild to the race
        ''' chosen through SelectRace.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/SelectGuild", ReplyAction:="http://tempuri.org/ITyranntCharacterService/SelectGuildResponse")>  _
        Function SelectGuild(ByVal token As String, ByVal characterID As Integer, ByVal guildID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/SelectGuild", ReplyAction:="http://tempuri.org/ITyranntCharacterService/SelectGuildResponse")>  _
        Function BeginSelectGuild(ByVal token As String, ByVal characterID As Integer, ByVal guildID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSelectGuild(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' GetCharacterSkills and GetCharacterItems narrow their lists to one character through
        ''' characterID. GetSkills and GetItems further down take no characterID, only the token.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetCharacterSkills", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetCharacterSkillsResponse")>  _
        Function GetCharacterSkills(ByVal token As String, ByVal characterID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetCharacterSkills", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetCharacterSkillsResponse")>  _
        Function BeginGetCharacterSkills(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetCharacterSkills(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetCharacterItems", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetCharacterItemsResponse")>  _
        Function GetCharacterItems(ByVal token As String, ByVal characterID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetCharacterItems", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetCharacterItemsResponse")>  _
        Function BeginGetCharacterItems(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetCharacterItems(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Races, items, classes and guilds each have a list call that takes only the token and a
        ''' single-record call that takes that record's integer ID. GetRace, GetItem, GetClass and
        ''' GetGuild all follow this shape, each with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetRaces", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetRacesResponse")>  _
        Function GetRaces(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetRaces", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetRacesResponse")>  _
        Function BeginGetRaces(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetRaces(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetRaceResponse")>  _
        Function GetRace(ByVal token As String, ByVal raceID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetRaceResponse")>  _
        Function BeginGetRace(ByVal token As String, ByVal raceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetRace(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' GetSkills lists skills with only the token. skillID appears as a parameter only in
        ''' UpdateSkill and DeleteSkill.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetSkills", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetSkillsResponse")>  _
        Function GetSkills(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetSkills", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetSkillsResponse")>  _
        Function BeginGetSkills(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetSkills(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetItems", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetItemsResponse")>  _
        Function GetItems(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetItems", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetItemsResponse")>  _
        Function BeginGetItems(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetItems(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetItemResponse")>  _
        Function GetItem(ByVal token As String, ByVal itemID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetItemResponse")>  _
        Function BeginGetItem(ByVal token As String, ByVal itemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetItem(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Item types can only be read through this contract, since it declares no add, update or
        ''' delete operation that takes an item type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetItemTypes", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetItemTypesResponse")>  _
        Function GetItemTypes(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetItemTypes", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetItemTypesResponse")>  _
        Function BeginGetItemTypes(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetItemTypes(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetClasses", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetClassesResponse")>  _
        Function GetClasses(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetClasses", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetClassesResponse")>  _
        Function BeginGetClasses(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetClasses(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetClass", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetClassResponse")>  _
        Function GetClass(ByVal token As String, ByVal classID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetClass", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetClassResponse")>  _
        Function BeginGetClass(ByVal token As String, ByVal classID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetClass(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetGuilds", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetGuildsResponse")>  _
        Function GetGuilds(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetGuilds", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetGuildsResponse")>  _
        Function BeginGetGuilds(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetGuilds(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetGuild", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetGuildResponse")>  _
        Function GetGuild(ByVal token As String, ByVal guildID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetGuild", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetGuildResponse")>  _
        Function BeginGetGuild(ByVal token As String, ByVal guildID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetGuild(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Races, items, classes and guilds are added and updated by sending the whole record as
        ''' one string. The Update forms take no separate ID parameter, so which record is changed
        ''' has to be carried inside that string. Skills differ: they use name and description
        ''' parameters, plus skillID for updates.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/AddRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddRaceResponse")>  _
        Function AddRace(ByVal token As String, ByVal raceXML As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/AddRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddRaceResponse")>  _
        Function BeginAddRace(ByVal token As String, ByVal raceXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' EndAddRace returns whatever String the service sends back for the new race. The contract
        ''' gives the new raceID no typed slot, so callers of GetRace and DeleteRace depend on that
        ''' reply or on GetRaces to learn it.
        ''' </summary>
        Function EndAddRace(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/UpdateRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateRaceResponse")>  _
        Function UpdateRace(ByVal token As String, ByVal raceXML As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/UpdateRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateRaceResponse")>  _
        Function BeginUpdateRace(ByVal token As String, ByVal raceXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndUpdateRace(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Deletes name their target by one integer ID alone, with the token as the only other part
        ''' of the request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/DeleteRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteRaceResponse")>  _
        Function DeleteRace(ByVal token As String, ByVal raceID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/DeleteRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteRaceResponse")>  _
        Function BeginDeleteRace(ByVal token As String, ByVal raceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDeleteRace(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' AddSkill is the only add operation with separate name and description parameters instead
        ''' of one record string. UpdateSkill puts skillID before the same two values, and that
        ''' order matters because BeginUpdateSkill must repeat it exactly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/AddSkill", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddSkillResponse")>  _
        Function AddSkill(ByVal token As String, ByVal name As String, ByVal description As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/AddSkill", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddSkillResponse")>  _
        Function BeginAddSkill(ByVal token As String, ByVal name As String, ByVal description As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndAddSkill(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/UpdateSkill", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateSkillResponse")>  _
        Function UpdateSkill(ByVal token As String, ByVal skillID As Integer, ByVal name As String, ByVal description As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/UpdateSkill", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateSkillResponse")>  _
        Function BeginUpdateSkill(ByVal token As String, ByVal skillID As Integer, ByVal name As String, ByVal description As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndUpdateSkill(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/DeleteSkill", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteSkillResponse")>  _
        Function DeleteSkill(ByVal token As String, ByVal skillID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/DeleteSkill", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteSkillResponse")>  _
        Function BeginDeleteSkill(ByVal token As String, ByVal skillID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDeleteSkill(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Items follow the same shape as races: one record string for AddItem and UpdateItem, and
        ''' an itemID for GetItem and DeleteItem.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/AddItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddItemResponse")>  _
        Function AddItem(ByVal token As String, ByVal itemXML As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/AddItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddItemResponse")>  _
        Function BeginAddItem(ByVal token As String, ByVal itemXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndAddItem(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/UpdateItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateItemResponse")>  _
        Function UpdateItem(ByVal token As String, ByVal itemXML As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/UpdateItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateItemResponse")>  _
        Function BeginUpdateItem(ByVal token As String, ByVal itemXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndUpdateItem(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/DeleteItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteItemResponse")>  _
        Function DeleteItem(ByVal token As String, ByVal itemID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/DeleteItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteItemResponse")>  _
        Function BeginDeleteItem(ByVal token As String, ByVal itemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDeleteItem(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Classes use the same shape: AddClass and UpdateClass carry the record in classXML, while
        ''' GetClass and DeleteClass take classID.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/AddClass", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddClassResponse")>  _
        Function AddClass(ByVal token As String, ByVal classXML As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/AddClass", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddClassResponse")>  _
        Function BeginAddClass(ByVal token As String, ByVal classXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndAddClass(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/UpdateClass", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateClassResponse")>  _
        Function UpdateClass(ByVal token As String, ByVal classXML As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/UpdateClass", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateClassResponse")>  _
        Function BeginUpdateClass(ByVal token As String, ByVal classXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndUpdateClass(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/DeleteClass", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteClassResponse")>  _
        Function DeleteClass(ByVal token As String, ByVal classID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/DeleteClass", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteClassResponse")>  _
        Function BeginDeleteClass(ByVal token As String, ByVal classID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDeleteClass(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Guilds use the same record-string shape for add and update. guildID is used for GetGuild
        ''' and DeleteGuild, the same Integer parameter name SelectGuild sends.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/AddGuild", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddGuildResponse")>  _
        Function AddGuild(ByVal token As String, ByVal guildXML As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/AddGuild", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddGuildResponse")>  _
        Function BeginAddGuild(ByVal token As String, ByVal guildXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndAddGuild(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/UpdateGuild", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateGuildResponse")>  _
        Function UpdateGuild(ByVal token As String, ByVal guildXML As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/UpdateGuild", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateGuildResponse")>  _
        Function BeginUpdateGuild(ByVal token As String, ByVal guildXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndUpdateGuild(ByVal result As System.IAsyncResult) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/DeleteGuild", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteGuildResponse")>  _
        Function DeleteGuild(ByVal token As String, ByVal guildID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/DeleteGuild", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteGuildResponse")>  _
        Function BeginDeleteGuild(ByVal token As String, ByVal guildID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Calling an End method before the exchange completes blocks the calling thread until the
        ''' reply arrives. When blocking must be avoided, call EndDeleteGuild from the callback
        ''' passed to BeginDeleteGuild, as with every other End in this interface.
        ''' </summary>
        Function EndDeleteGuild(ByVal result As System.IAsyncResult) As String
    End Interface
End Namespace
