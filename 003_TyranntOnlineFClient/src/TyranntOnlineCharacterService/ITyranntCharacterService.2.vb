' Declares the client-side WCF service contract for game data: characters, races, skills, items
' and item types. Each operation appears three times: a blocking call, and a Begin/End pair in the
' asynchronous pattern. A proxy or channel built on this interface turns a call into a message
' tagged with the operation's Action, and matches the reply by its ReplyAction. Every operation
' takes a string token as its first argument and returns a String, so results and errors come back
' as text the caller must interpret. Option Strict and Option Explicit require explicit
' conversions and declared variables throughout.
Option Strict On
Option Explicit On


Namespace TyranntOnlineCharacterService
    
    ''' <summary>
    ''' ConfigurationName is the key the client configuration uses to find the endpoint for this
    ''' contract. Renaming the interface leaves it unchanged, but editing this string means the
    ''' endpoint's contract setting must be changed to match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"), _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="TyranntOnlineCharacterService.ITyranntCharacterService")> _
    Public Interface ITyranntCharacterService
        
        ''' <summary>
        ''' Synchronous form: it blocks the calling thread until the reply arrives. If the service
        ''' faults, the channel fails or the call times out, an exception is thrown instead of
        ''' returning a string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetCharacters", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetCharactersResponse")> _
        Function GetCharacters(ByVal token As String) As String
        
        ''' <summary>
        ''' AsyncPattern marks this as the start of the asynchronous form of GetCharacters. Its
        ''' Action and ReplyAction equal the synchronous ones, so the same message goes over the
        ''' wire and the service cannot tell which form the client used. The callback runs when the
        ''' reply arrives, and asyncState comes back through the IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetCharacters", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetCharactersResponse")> _
        Function BeginGetCharacters(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' End methods carry no attribute, because WCF pairs EndGetCharacters with
        ''' BeginGetCharacters by the shared name after the prefix; renaming either one breaks the
        ''' pair. Call it with the IAsyncResult from the matching Begin call: it blocks while the
        ''' call is still running and rethrows any failure.
        ''' </summary>
        Function EndGetCharacters(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Targets one character by Integer ID. DeleteCharacter and GenerateStats use the same
        ''' token-plus-characterID shape for their per-character actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetCharacter", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetCharacterResponse")> _
        Function GetCharacter(ByVal token As String, ByVal characterID As Integer) As String
        
        ''' <summary>
        ''' Same parameters as GetCharacter, with callback and asyncState appended. That ordering
        ''' holds for every Begin method here: the operation's own arguments first, then the two
        ''' asynchronous ones.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetCharacter", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetCharacterResponse")> _
        Function BeginGetCharacter(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the same String the synchronous GetCharacter would return for the same request.
        ''' </summary>
        Function EndGetCharacter(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' The reply is a String rather than a status code, so whether the deletion succeeded has
        ''' to be read from the text. No other result type appears anywhere in this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/DeleteCharacter", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteCharacterResponse")> _
        Function DeleteCharacter(ByVal token As String, ByVal characterID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/DeleteCharacter", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteCharacterResponse")> _
        Function BeginDeleteCharacter(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDeleteCharacter(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Creates a character from a name alone. No characterID is sent, so the client has no ID
        ''' to pass to GenerateStats or SelectRace until it learns one from a reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/NewCharacter", ReplyAction:="http://tempuri.org/ITyranntCharacterService/NewCharacterResponse")> _
        Function NewCharacter(ByVal token As String, ByVal name As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/NewCharacter", ReplyAction:="http://tempuri.org/ITyranntCharacterService/NewCharacterResponse")> _
        Function BeginNewCharacter(ByVal token As String, ByVal name As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndNewCharacter(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Takes only the token and a characterID. Nothing the client supplies shapes the result,
        ''' which arrives as a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GenerateStats", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GenerateStatsResponse")> _
        Function GenerateStats(ByVal token As String, ByVal characterID As Integer) As String
        
        ''' <summary>
        ''' Asynchronous GenerateStats; EndGenerateStats must be called with the returned
        ''' IAsyncResult to get the reply or see the failure.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GenerateStats", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GenerateStatsResponse")> _
        Function BeginGenerateStats(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGenerateStats(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Takes two IDs in a fixed order, characterID then raceID. Both are Integer, so swapping
        ''' them still compiles and silently sends the wrong values.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/SelectRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/SelectRaceResponse")> _
        Function SelectRace(ByVal token As String, ByVal characterID As Integer, ByVal raceID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/SelectRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/SelectRaceResponse")> _
        Function BeginSelectRace(ByVal token As String, ByVal characterID As Integer, ByVal raceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSelectRace(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' GetRaces, GetSkills, GetItems and GetItemTypes take only the token, so no filtering or
        ''' paging can be expressed in the request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetRaces", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetRacesResponse")> _
        Function GetRaces(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetRaces", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetRacesResponse")> _
        Function BeginGetRaces(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetRaces(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Single-race lookup by raceID. The same raceID is what SelectRace and DeleteRace expect.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetRaceResponse")> _
        Function GetRace(ByVal token As String, ByVal raceID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetRaceResponse")> _
        Function BeginGetRace(ByVal token As String, ByVal raceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetRace(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Unlike races and items, this contract has no single-skill lookup by ID. One skill's
        ''' details are only available from the full GetSkills reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetSkills", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetSkillsResponse")> _
        Function GetSkills(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetSkills", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetSkillsResponse")> _
        Function BeginGetSkills(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetSkills(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Lists items with only the token as input. GetItem narrows to one item by itemID.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetItems", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetItemsResponse")> _
        Function GetItems(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetItems", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetItemsResponse")> _
        Function BeginGetItems(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetItems(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Single-item lookup by itemID. The same Integer is passed to DeleteItem.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetItemResponse")> _
        Function GetItem(ByVal token As String, ByVal itemID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetItemResponse")> _
        Function BeginGetItem(ByVal token As String, ByVal itemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetItem(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Item types can only be read here: the contract has no add, update or delete operation
        ''' for them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/GetItemTypes", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetItemTypesResponse")> _
        Function GetItemTypes(ByVal token As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/GetItemTypes", ReplyAction:="http://tempuri.org/ITyranntCharacterService/GetItemTypesResponse")> _
        Function BeginGetItemTypes(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetItemTypes(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Races and items are written as one whole string (raceXML or itemXML), whereas skills are
        ''' sent as separate name and description fields. The signature only says String, so the
        ''' layout inside must match whatever the service expects, and nothing on the client checks
        ''' it before sending.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/AddRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddRaceResponse")> _
        Function AddRace(ByVal token As String, ByVal raceXML As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/AddRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddRaceResponse")> _
        Function BeginAddRace(ByVal token As String, ByVal raceXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndAddRace(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' No raceID is passed. The race being updated can therefore only be identified from inside
        ''' raceXML or from the token.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/UpdateRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateRaceResponse")> _
        Function UpdateRace(ByVal token As String, ByVal raceXML As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/UpdateRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateRaceResponse")> _
        Function BeginUpdateRace(ByVal token As String, ByVal raceXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndUpdateRace(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Deletion addresses a race by Integer ID, while AddRace and UpdateRace address it through
        ''' the raceXML string. The same race is named two different ways in this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/DeleteRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteRaceResponse")> _
        Function DeleteRace(ByVal token As String, ByVal raceID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/DeleteRace", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteRaceResponse")> _
        Function BeginDeleteRace(ByVal token As String, ByVal raceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDeleteRace(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Takes two String parameters in a row, name before description. Swapping them compiles
        ''' and sends without any error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/AddSkill", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddSkillResponse")> _
        Function AddSkill(ByVal token As String, ByVal name As String, ByVal description As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/AddSkill", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddSkillResponse")> _
        Function BeginAddSkill(ByVal token As String, ByVal name As String, ByVal description As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndAddSkill(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Unlike UpdateRace and UpdateItem, the skill to change is named by skillID, followed by
        ''' the full replacement name and description.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/UpdateSkill", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateSkillResponse")> _
        Function UpdateSkill(ByVal token As String, ByVal skillID As Integer, ByVal name As String, ByVal description As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/UpdateSkill", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateSkillResponse")> _
        Function BeginUpdateSkill(ByVal token As String, ByVal skillID As Integer, ByVal name As String, ByVal description As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndUpdateSkill(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Removes a skill by skillID, matching the ID used by UpdateSkill.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/DeleteSkill", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteSkillResponse")> _
        Function DeleteSkill(ByVal token As String, ByVal skillID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/DeleteSkill", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteSkillResponse")> _
        Function BeginDeleteSkill(ByVal token As String, ByVal skillID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDeleteSkill(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Same shape as AddRace: the whole item travels as the itemXML string, with no separate
        ''' fields.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/AddItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddItemResponse")> _
        Function AddItem(ByVal token As String, ByVal itemXML As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/AddItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/AddItemResponse")> _
        Function BeginAddItem(ByVal token As String, ByVal itemXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndAddItem(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Like UpdateRace, no itemID is passed, so itemXML alone must carry the item's identity.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/UpdateItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateItemResponse")> _
        Function UpdateItem(ByVal token As String, ByVal itemXML As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/UpdateItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/UpdateItemResponse")> _
        Function BeginUpdateItem(ByVal token As String, ByVal itemXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndUpdateItem(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Deletes an item by itemID and returns a String reply like every other operation here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITyranntCharacterService/DeleteItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteItemResponse")> _
        Function DeleteItem(ByVal token As String, ByVal itemID As Integer) As String
        
        ''' <summary>
        ''' A null callback is allowed in this pattern. In that case the caller must wait on or poll
        ''' the returned IAsyncResult before calling EndDeleteItem.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ITyranntCharacterService/DeleteItem", ReplyAction:="http://tempuri.org/ITyranntCharacterService/DeleteItemResponse")> _
        Function BeginDeleteItem(ByVal token As String, ByVal itemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Calling this twice for one IAsyncResult, or with a result from a different Begin method,
        ''' is not valid in the asynchronous pattern.
        ''' </summary>
        Function EndDeleteItem(ByVal result As System.IAsyncResult) As String
    End Interface
    
End Namespace
