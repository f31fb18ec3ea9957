Imports System.ComponentModel
Imports System.ServiceModel


Namespace TyranntOnlineCharacterService
    
    ''' <summary>
    ''' Client proxy for ITyranntCharacterService. Each operation comes in three forms: a blocking
    ''' call, a Begin/End pair, and an XxxAsync method that later raises XxxCompleted. All three
    ''' forms use the one ClientBase channel. Every operation takes the caller's token first and
    ''' returns a String. The proxy never stores, checks or refreshes the token, so each call
    ''' carries whatever the caller passes. DebuggerStepThrough makes the debugger's step-into skip
    ''' these members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    Public Class TyranntCharacterServiceClient
        Inherits QueuedClientBase(Of TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService)
        Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService
        
        ''' <summary>
        ''' One Begin/End/Completed delegate triple per operation is held in fields like these, each
        ''' filled lazily by its XxxAsync method.
        ''' </summary>
        Private onBeginGetCharactersDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Points at OnEndGetCharacters once GetCharactersAsync has run. Before that it is Nothing,
        ''' because no constructor sets it.
        ''' </summary>
        Private onEndGetCharactersDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' SendOrPostCallback is the delegate shape a SynchronizationContext can post, which is why
        ''' the completion step uses it instead of an event handler type. It points at
        ''' OnGetCharactersCompleted.
        ''' </summary>
        Private onGetCharactersCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetCharacter triple. Its begin step reads two slots, token then characterID, and its
        ''' completion raises GetCharacterCompleted.
        ''' </summary>
        Private onBeginGetCharacterDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Wraps OnEndGetCharacter, which calls EndGetCharacter and boxes the String reply into a
        ''' one-element array.
        ''' </summary>
        Private onEndGetCharacterDelegate As EndOperationDelegate
        
        Private onGetCharacterCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DeleteCharacter triple, with the same two-slot shape as GetCharacter: token then
        ''' characterID.
        ''' </summary>
        Private onBeginDeleteCharacterDelegate As BeginOperationDelegate
        
        Private onEndDeleteCharacterDelegate As EndOperationDelegate
        
        Private onDeleteCharacterCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' NewCharacter triple. Both slots are Strings, token then name, so the CType conversions
        ''' cannot catch them being swapped.
        ''' </summary>
        Private onBeginNewCharacterDelegate As BeginOperationDelegate
        
        Private onEndNewCharacterDelegate As EndOperationDelegate
        
        Private onNewCharacterCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GenerateStats triple: token then characterID, read by OnBeginGenerateStats.
        ''' </summary>
        Private onBeginGenerateStatsDelegate As BeginOperationDelegate
        
        Private onEndGenerateStatsDelegate As EndOperationDelegate
        
        Private onGenerateStatsCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SelectRace triple, the widest in this proxy, with five slots mixing String, Integer and
        ''' Boolean values.
        ''' </summary>
        Private onBeginSelectRaceDelegate As BeginOperationDelegate
        
        Private onEndSelectRaceDelegate As EndOperationDelegate
        
        Private onSelectRaceCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SelectGuild triple: token, characterID and guildID in slots 0 to 2.
        ''' </summary>
        Private onBeginSelectGuildDelegate As BeginOperationDelegate
        
        Private onEndSelectGuildDelegate As EndOperationDelegate
        
        Private onSelectGuildCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetCharacterSkills triple: token then characterID.
        ''' </summary>
        Private onBeginGetCharacterSkillsDelegate As BeginOperationDelegate
        
        Private onEndGetCharacterSkillsDelegate As EndOperationDelegate
        
        Private onGetCharacterSkillsCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetCharacterItems triple: token then characterID.
        ''' </summary>
        Private onBeginGetCharacterItemsDelegate As BeginOperationDelegate
        
        Private onEndGetCharacterItemsDelegate As EndOperationDelegate
        
        Private onGetCharacterItemsCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetRaces triple. Its begin step reads only the token slot.
        ''' </summary>
        Private onBeginGetRacesDelegate As BeginOperationDelegate
        
        Private onEndGetRacesDelegate As EndOperationDelegate
        
        Private onGetRacesCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetRace triple: token then raceID.
        ''' </summary>
        Private onBeginGetRaceDelegate As BeginOperationDelegate
        
        Private onEndGetRaceDelegate As EndOperationDelegate
        
        Private onGetRaceCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetSkills triple, token only.
        ''' </summary>
        Private onBeginGetSkillsDelegate As BeginOperationDelegate
        
        Private onEndGetSkillsDelegate As EndOperationDelegate
        
        Private onGetSkillsCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetItems triple, token only.
        ''' </summary>
        Private onBeginGetItemsDelegate As BeginOperationDelegate
        
        Private onEndGetItemsDelegate As EndOperationDelegate
        
        Private onGetItemsCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetItem triple: token then itemID.
        ''' </summary>
        Private onBeginGetItemDelegate As BeginOperationDelegate
        
        Private onEndGetItemDelegate As EndOperationDelegate
        
        Private onGetItemCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetItemTypes triple, token only.
        ''' </summary>
        Private onBeginGetItemTypesDelegate As BeginOperationDelegate
        
        Private onEndGetItemTypesDelegate As EndOperationDelegate
        
        Private onGetItemTypesCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetClasses triple, token only.
        ''' </summary>
        Private onBeginGetClassesDelegate As BeginOperationDelegate
        
        Private onEndGetClassesDelegate As EndOperationDelegate
        
        Private onGetClassesCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetClass triple: token then classID.
        ''' </summary>
        Private onBeginGetClassDelegate As BeginOperationDelegate
        
        Private onEndGetClassDelegate As EndOperationDelegate
        
        Private onGetClassCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetGuilds triple, token only.
        ''' </summary>
        Private onBeginGetGuildsDelegate As BeginOperationDelegate
        
        Private onEndGetGuildsDelegate As EndOperationDelegate
        
        Private onGetGuildsCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetGuild triple: token then guildID.
        ''' </summary>
        Private onBeginGetGuildDelegate As BeginOperationDelegate
        
        Private onEndGetGuildDelegate As EndOperationDelegate
        
        Private onGetGuildCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' AddRace triple: token then raceXML, both Strings.
        ''' </summary>
        Private onBeginAddRaceDelegate As BeginOperationDelegate
        
        Private onEndAddRaceDelegate As EndOperationDelegate
        
        Private onAddRaceCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' UpdateRace triple: token then raceXML, both Strings.
        ''' </summary>
        Private onBeginUpdateRaceDelegate As BeginOperationDelegate
        
        Private onEndUpdateRaceDelegate As EndOperationDelegate
        
        Private onUpdateRaceCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DeleteRace triple: token then raceID.
        ''' </summary>
        Private onBeginDeleteRaceDelegate As BeginOperationDelegate
        
        Private onEndDeleteRaceDelegate As EndOperationDelegate
        
        Private onDeleteRaceCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' AddSkill triple: three String slots holding token, name and description.
        ''' </summary>
        Private onBeginAddSkillDelegate As BeginOperationDelegate
        
        Private onEndAddSkillDelegate As EndOperationDelegate
        
        Private onAddSkillCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' UpdateSkill triple: token, skillID, name and description. Slot 1 is the only Integer
        ''' among the four.
        ''' </summary>
        Private onBeginUpdateSkillDelegate As BeginOperationDelegate
        
        Private onEndUpdateSkillDelegate As EndOperationDelegate
        
        Private onUpdateSkillCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DeleteSkill triple: token then skillID.
        ''' </summary>
        Private onBeginDeleteSkillDelegate As BeginOperationDelegate
        
        Private onEndDeleteSkillDelegate As EndOperationDelegate
        
        Private onDeleteSkillCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' AddItem triple: token then itemXML.
        ''' </summary>
        Private onBeginAddItemDelegate As BeginOperationDelegate
        
        Private onEndAddItemDelegate As EndOperationDelegate
        
        Private onAddItemCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' UpdateItem triple: token then itemXML.
        ''' </summary>
        Private onBeginUpdateItemDelegate As BeginOperationDelegate
        
        Private onEndUpdateItemDelegate As EndOperationDelegate
        
        Private onUpdateItemCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DeleteItem triple: token then itemID.
        ''' </summary>
        Private onBeginDeleteItemDelegate As BeginOperationDelegate
        
        Private onEndDeleteItemDelegate As EndOperationDelegate
        
        Private onDeleteItemCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' AddClass triple: token then classXML.
        ''' </summary>
        Private onBeginAddClassDelegate As BeginOperationDelegate
        
        Private onEndAddClassDelegate As EndOperationDelegate
        
        Private onAddClassCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' UpdateClass triple: token then classXML.
        ''' </summary>
        Private onBeginUpdateClassDelegate As BeginOperationDelegate
        
        Private onEndUpdateClassDelegate As EndOperationDelegate
        
        Private onUpdateClassCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DeleteClass triple: token then classID.
        ''' </summary>
        Private onBeginDeleteClassDelegate As BeginOperationDelegate
        
        Private onEndDeleteClassDelegate As EndOperationDelegate
        
        Private onDeleteClassCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' AddGuild triple: token then guildXML.
        ''' </summary>
        Private onBeginAddGuildDelegate As BeginOperationDelegate
        
        Private onEndAddGuildDelegate As EndOperationDelegate
        
        Private onAddGuildCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' UpdateGuild triple: token then guildXML.
        ''' </summary>
        Private onBeginUpdateGuildDelegate As BeginOperationDelegate
        
        Private onEndUpdateGuildDelegate As EndOperationDelegate
        
        Private onUpdateGuildCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DeleteGuild triple: token then guildID.
        ''' </summary>
        Private onBeginDeleteGuildDelegate As BeginOperationDelegate
        
        Private onEndDeleteGuildDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Like every delegate field, this one is written only by its own Async method, here
        ''' DeleteGuildAsync, and is never set back to Nothing.
        ''' </summary>
        Private onDeleteGuildCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Reads the client endpoint for this contract from the application configuration. If no
        ''' endpoint, or more than one, matches the contract, construction throws
        ''' InvalidOperationException.
        ''' </summary>
        Public Sub New()
            ' No delegate field is set here, so each Begin/End/Completed triple stays Nothing
            ' until its XxxAsync method first runs. A proxy used only through blocking or
            ' Begin/End calls never creates any of them.
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Uses the configured client endpoint whose name attribute equals
        ''' endpointConfigurationName. An unknown name throws InvalidOperationException.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' The name goes to the base constructor as given. This class keeps no copy of it and
            ' sets no state of its own.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Binding and behaviors come from the named configuration entry, but messages go to
        ''' remoteAddress instead of the configured address. The string must be an absolute URI,
        ''' otherwise the EndpointAddress conversion throws.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' Both strings go to the base constructor unchanged. The delegate fields stay Nothing
            ' here as in every other constructor.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, except that the address object can also carry identity and
        ''' headers for the endpoint.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' The EndpointAddress object is handed to the base constructor as is, and this class
            ' holds no reference to it.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration entry. Every binding setting, including message size limits and
        ''' timeouts, comes from the binding object passed in.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Binding and address go to the base constructor as given. Nothing else is
            ' initialised, so the per-operation delegates are still created lazily later.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Each XxxCompleted event fires once for every matching XxxAsync call, including calls
        ''' that failed. Handlers should check e.Error before reading the reply. A handler added
        ''' after a call has completed does not see that completion.
        ''' </summary>
        Public Event GetCharactersCompleted As EventHandler(Of GetCharactersCompletedEventArgs)
        
        ''' <summary>
        ''' Raised only from OnGetCharacterCompleted, so it fires for GetCharacterAsync calls alone.
        ''' GetCharacter and the BeginGetCharacter/EndGetCharacter pair never raise it.
        ''' </summary>
        Public Event GetCharacterCompleted As EventHandler(Of GetCharacterCompletedEventArgs)
        
        ''' <summary>
        ''' Fired from OnDeleteCharacterCompleted for DeleteCharacterAsync calls. A blocking
        ''' DeleteCharacter reports its outcome by return value or exception instead.
        ''' </summary>
        Public Event DeleteCharacterCompleted As EventHandler(Of DeleteCharacterCompletedEventArgs)
        
        ''' <summary>
        ''' NewCharacterAsync is the only path to this event, through OnNewCharacterCompleted.
        ''' </summary>
        Public Event NewCharacterCompleted As EventHandler(Of NewCharacterCompletedEventArgs)
        
        ''' <summary>
        ''' Only GenerateStatsAsync leads here, via OnGenerateStatsCompleted. No other member of the
        ''' proxy raises it.
        ''' </summary>
        Public Event GenerateStatsCompleted As EventHandler(Of GenerateStatsCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnSelectRaceCompleted. Its args are built from the one-element array made by
        ''' OnEndSelectRace.
        ''' </summary>
        Public Event SelectRaceCompleted As EventHandler(Of SelectRaceCompletedEventArgs)
        
        ''' <summary>
        ''' SelectGuildAsync completions arrive here through OnSelectGuildCompleted, with Me as the
        ''' sender.
        ''' </summary>
        Public Event SelectGuildCompleted As EventHandler(Of SelectGuildCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnGetCharacterSkillsCompleted for GetCharacterSkillsAsync calls. The reply
        ''' inside its args is the unparsed String from EndGetCharacterSkills.
        ''' </summary>
        Public Event GetCharacterSkillsCompleted As EventHandler(Of GetCharacterSkillsCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnGetCharacterItemsCompleted for GetCharacterItemsAsync calls. The reply is
        ''' the unparsed String from EndGetCharacterItems.
        ''' </summary>
        Public Event GetCharacterItemsCompleted As EventHandler(Of GetCharacterItemsCompletedEventArgs)
        
        ''' <summary>
        ''' Fired by OnGetRacesCompleted, so only GetRacesAsync calls reach it.
        ''' </summary>
        Public Event GetRacesCompleted As EventHandler(Of GetRacesCompletedEventArgs)
        
        ''' <summary>
        ''' Fired by OnGetRaceCompleted after a GetRaceAsync call. Use userState to tell which
        ''' raceID a reply belongs to.
        ''' </summary>
        Public Event GetRaceCompleted As EventHandler(Of GetRaceCompletedEventArgs)
        
        ''' <summary>
        ''' Fired by OnGetSkillsCompleted, so only GetSkillsAsync calls reach it.
        ''' </summary>
        Public Event GetSkillsCompleted As EventHandler(Of GetSkillsCompletedEventArgs)
        
        ''' <summary>
        ''' Fired by OnGetItemsCompleted, so only GetItemsAsync calls reach it.
        ''' </summary>
        Public Event GetItemsCompleted As EventHandler(Of GetItemsCompletedEventArgs)
        
        ''' <summary>
        ''' Fired by OnGetItemCompleted after a GetItemAsync call. The reply is the String from
        ''' EndGetItem.
        ''' </summary>
        Public Event GetItemCompleted As EventHandler(Of GetItemCompletedEventArgs)
        
        ''' <summary>
        ''' Fired by OnGetItemTypesCompleted, so only GetItemTypesAsync calls reach it.
        ''' </summary>
        Public Event GetItemTypesCompleted As EventHandler(Of GetItemTypesCompletedEventArgs)
        
        ''' <summary>
        ''' Fired by OnGetClassesCompleted, so only GetClassesAsync calls reach it.
        ''' </summary>
        Public Event GetClassesCompleted As EventHandler(Of GetClassesCompletedEventArgs)
        
        ''' <summary>
        ''' Fired by OnGetClassCompleted after a GetClassAsync call.
        ''' </summary>
        Public Event GetClassCompleted As EventHandler(Of GetClassCompletedEventArgs)
        
        ''' <summary>
        ''' Fired by OnGetGuildsCompleted, so only GetGuildsAsync calls reach it.
        ''' </summary>
        Public Event GetGuildsCompleted As EventHandler(Of GetGuildsCompletedEventArgs)
        
        ''' <summary>
        ''' Fired by OnGetGuildCompleted after a GetGuildAsync call.
        ''' </summary>
        Public Event GetGuildCompleted As EventHandler(Of GetGuildCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnAddRaceCompleted. Only AddRaceAsync leads here, and blocking AddRace never
        ''' raises it.
        ''' </summary>
        Public Event AddRaceCompleted As EventHandler(Of AddRaceCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnUpdateRaceCompleted for UpdateRaceAsync calls.
        ''' </summary>
        Public Event UpdateRaceCompleted As EventHandler(Of UpdateRaceCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnDeleteRaceCompleted for DeleteRaceAsync calls.
        ''' </summary>
        Public Event DeleteRaceCompleted As EventHandler(Of DeleteRaceCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnAddSkillCompleted for AddSkillAsync calls.
        ''' </summary>
        Public Event AddSkillCompleted As EventHandler(Of AddSkillCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnUpdateSkillCompleted for UpdateSkillAsync calls.
        ''' </summary>
        Public Event UpdateSkillCompleted As EventHandler(Of UpdateSkillCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnDeleteSkillCompleted for DeleteSkillAsync calls.
        ''' </summary>
        Public Event DeleteSkillCompleted As EventHandler(Of DeleteSkillCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnAddItemCompleted for AddItemAsync calls.
        ''' </summary>
        Public Event AddItemCompleted As EventHandler(Of AddItemCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnUpdateItemCompleted for UpdateItemAsync calls.
        ''' </summary>
        Public Event UpdateItemCompleted As EventHandler(Of UpdateItemCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnDeleteItemCompleted for DeleteItemAsync calls.
        ''' </summary>
        Public Event DeleteItemCompleted As EventHandler(Of DeleteItemCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnAddClassCompleted for AddClassAsync calls.
        ''' </summary>
        Public Event AddClassCompleted As EventHandler(Of AddClassCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnUpdateClassCompleted for UpdateClassAsync calls.
        ''' </summary>
        Public Event UpdateClassCompleted As EventHandler(Of UpdateClassCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnDeleteClassCompleted for DeleteClassAsync calls.
        ''' </summary>
        Public Event DeleteClassCompleted As EventHandler(Of DeleteClassCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnAddGuildCompleted for AddGuildAsync calls.
        ''' </summary>
        Public Event AddGuildCompleted As EventHandler(Of AddGuildCompletedEventArgs)
        
        ''' <summary>
        ''' Raised from OnUpdateGuildCompleted for UpdateGuildAsync calls.
        ''' </summary>
        Public Event UpdateGuildCompleted As EventHandler(Of UpdateGuildCompletedEventArgs)
        
        ''' <summary>
        ''' Last of the completion events, raised from OnDeleteGuildCompleted for DeleteGuildAsync
        ''' calls. As with the others, a handler added while a call is in flight still sees that
        ''' call's completion, because the handler check runs only when the completion step
        ''' executes.
        ''' </summary>
        Public Event DeleteGuildCompleted As EventHandler(Of DeleteGuildCompletedEventArgs)
        
        ''' <summary>
        ''' Synchronous form of the operation that BeginGetCharacters/EndGetCharacters and
        ''' GetCharactersAsync also reach. Each form yields the service's String without change.
        ''' </summary>
        Public Function GetCharacters(ByVal token As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetCharacters
            ' Blocks the calling thread until the reply arrives or the binding's send timeout
            ' expires; on the UI thread the form stops repainting meanwhile. The first call
            ' through Channel opens the channel. After that, changes to Endpoint or
            ' ClientCredentials no longer apply to this instance. A communication failure can
            ' leave the client Faulted, and a faulted client rejects later calls; it has to be
            ' aborted and replaced.
            Return MyBase.Channel.GetCharacters(token)
        End Function
        
        ''' <summary>
        ''' EditorBrowsable Advanced hides this Begin/End pair from IntelliSense by default. Every
        ''' Begin must be matched by exactly one End that receives the IAsyncResult it returned. End
        ''' is the only place the reply can be read and any error rethrown.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCharacters(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetCharacters
            ' callback and asyncState go to the channel unchanged. When the caller is
            ' OnBeginGetCharacters, they are the pair MyBase.InvokeAsync supplied, not anything
            ' the GetCharactersAsync caller passed.
            Return MyBase.Channel.BeginGetCharacters(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the operation finishes if it has not yet done so. result must be the value
        ''' returned by BeginGetCharacters, not one from another Begin method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCharacters(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetCharacters
            ' OnEndGetCharacters reaches the channel through this method, so a change here affects
            ' both the Begin/End path and GetCharactersAsync.
            Return MyBase.Channel.EndGetCharacters(result)
        End Function
        
        ''' <summary>
        ''' Invoked through onBeginGetCharactersDelegate rather than called directly. inValues is
        ''' the one-slot array built in GetCharactersAsync.
        ''' </summary>
        Private Function OnBeginGetCharacters(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            ' Slot 0 must be the token, as packed in GetCharactersAsync. CType from Object is a VB
            ' conversion rather than a plain unbox. Nothing stays Nothing, and a non-String value
            ' would be turned into its text instead of failing.
            token = CType(inValues(0),String)
            ' Goes through Me.BeginGetCharacters rather than the channel, so the Async path and
            ' direct Begin callers share one begin step.
            Return Me.BeginGetCharacters(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync carries results as Object(), so the single String reply is wrapped in a
        ''' one-element array and reaches the completion args as e.Results. An exception from
        ''' EndGetCharacters propagates out of this method, and InvokeAsync records it as e.Error
        ''' instead of throwing it to the caller.
        ''' </summary>
        Private Function OnEndGetCharacters(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            ' result is the IAsyncResult that OnBeginGetCharacters returned to MyBase.InvokeAsync,
            ' which keeps the one-Begin-one-End pairing intact on the Async path.
            retVal = Me.EndGetCharacters(result)
            ' A fresh array is built per call, so completions of overlapping calls never share a
            ' Results array.
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetCharactersCompleted(ByVal state As Object)
            ' GetCharactersCompletedEvent is the backing field VB creates for the
            ' GetCharactersCompleted event. Testing it skips the cast and the args allocation when
            ' nobody has subscribed. With no subscriber, both the reply and any error from this
            ' call are dropped unseen.
            If (Not (Me.GetCharactersCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes this method its own InvokeAsyncCompletedEventArgs as the
                ' state, so the cast holds for every completion routed through GetCharactersAsync.
                ' e.Results is the array built in OnEndGetCharacters. When e.Error is set,
                ' EndGetCharacters threw and no reply array was built.
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                ' A new args object is made for each completion. Passing Me as sender lets one
                ' handler serve several proxy instances and still know which one finished.
                RaiseEvent GetCharactersCompleted(Me, New GetCharactersCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand that forwards to the two-argument form.
        ''' </summary>
        Public Sub GetCharactersAsync(ByVal token As String)
            ' With no userState, overlapping GetCharactersAsync calls cannot be told apart: each
            ' one raises GetCharactersCompleted with UserState Nothing.
            Me.GetCharactersAsync(token, Nothing)
        End Sub
        
        Public Sub GetCharactersAsync(ByVal token As String, ByVal userState As Object)
            ' The three delegates are built on first use and kept for every later call. The
            ' Nothing checks take no lock. Two threads arriving together each store a delegate to
            ' the same method, so whichever write lands last behaves the same.
            If (Me.onBeginGetCharactersDelegate Is Nothing) Then
                ' AddressOf binds to this instance, so each proxy keeps its own delegates, and
                ' completions raise this proxy's events, not another's.
                Me.onBeginGetCharactersDelegate = AddressOf Me.OnBeginGetCharacters
            End If
            If (Me.onEndGetCharactersDelegate Is Nothing) Then
                Me.onEndGetCharactersDelegate = AddressOf Me.OnEndGetCharacters
            End If
            If (Me.onGetCharactersCompletedDelegate Is Nothing) Then
                Me.onGetCharactersCompletedDelegate = AddressOf Me.OnGetCharactersCompleted
            End If
            ' InvokeAsync captures the SynchronizationContext current on the calling thread. It
            ' runs OnBeginGetCharacters and OnEndGetCharacters away from that thread, then posts
            ' OnGetCharactersCompleted back through the captured context. If GetCharactersAsync is
            ' called from the Windows Forms UI thread, the Completed handler runs on the UI thread
            ' and may touch controls. If it is called from a thread with no context, the handler
            ' runs on a thread-pool thread.
            MyBase.InvokeAsync(Me.onBeginGetCharactersDelegate, New Object() {token}, Me.onEndGetCharactersDelegate, Me.onGetCharactersCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. GetCharacterAsync and the BeginGetCharacter/EndGetCharacter pair reach
        ''' the same contract operation with the same two arguments.
        ''' </summary>
        Public Function GetCharacter(ByVal token As String, ByVal characterID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetCharacter
            ' Blocking form. characterID is sent exactly as given; the proxy does no range check,
            ' so 0 or a negative id reaches the service unchanged.
            Return MyBase.Channel.GetCharacter(token, characterID)
        End Function
        
        ''' <summary>
        ''' Starts GetCharacter without blocking. OnBeginGetCharacter passes in the callback and
        ''' asyncState it received from MyBase.InvokeAsync.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCharacter(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetCharacter
            Return MyBase.Channel.BeginGetCharacter(token, characterID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reached both by direct callers of BeginGetCharacter and by OnEndGetCharacter. An error
        ''' from the completed call is thrown here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCharacter(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetCharacter
            Return MyBase.Channel.EndGetCharacter(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetCharacterAsync, reached through onBeginGetCharacterDelegate. It reads
        ''' slots 0 and 1 of the array that method packed.
        ''' </summary>
        Private Function OnBeginGetCharacter(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim characterID As Integer
            token = CType(inValues(0),String)
            ' CType from Object converts rather than unboxes. A Nothing in slot 1 would become
            ' characterID 0, and text such as "7" would become 7. Non-numeric text throws
            ' InvalidCastException.
            characterID = CType(inValues(1),Integer)
            ' Calls the public BeginGetCharacter, so both the Async path and Begin/End users go
            ' through one begin member.
            Return Me.BeginGetCharacter(token, characterID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reply wrapper for GetCharacterAsync. The String from EndGetCharacter becomes element 0
        ''' of a new array, and an exception from EndGetCharacter leaves this method without
        ''' returning one.
        ''' </summary>
        Private Function OnEndGetCharacter(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetCharacter(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for GetCharacterAsync. The cast below requires that state be the
        ''' completion args object from MyBase.InvokeAsync.
        ''' </summary>
        Private Sub OnGetCharacterCompleted(ByVal state As Object)
            If (Not (Me.GetCharacterCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCharacterCompleted(Me, New GetCharacterCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards with userState Nothing. Use the three-argument form when several lookups
        ''' overlap and the handler must know which characterID each reply answers.
        ''' </summary>
        Public Sub GetCharacterAsync(ByVal token As String, ByVal characterID As Integer)
            Me.GetCharacterAsync(token, characterID, Nothing)
        End Sub
        
        Public Sub GetCharacterAsync(ByVal token As String, ByVal characterID As Integer, ByVal userState As Object)
            ' The first call fills the GetCharacter triple, and later calls reuse it, with the
            ' same unlocked check as GetCharactersAsync.
            If (Me.onBeginGetCharacterDelegate Is Nothing) Then
                Me.onBeginGetCharacterDelegate = AddressOf Me.OnBeginGetCharacter
            End If
            If (Me.onEndGetCharacterDelegate Is Nothing) Then
                Me.onEndGetCharacterDelegate = AddressOf Me.OnEndGetCharacter
            End If
            If (Me.onGetCharacterCompletedDelegate Is Nothing) Then
                Me.onGetCharacterCompletedDelegate = AddressOf Me.OnGetCharacterCompleted
            End If
            ' Packing order must match the indices read in OnBeginGetCharacter: token in slot 0,
            ' characterID boxed in slot 1.
            MyBase.InvokeAsync(Me.onBeginGetCharacterDelegate, New Object() {token, characterID}, Me.onEndGetCharacterDelegate, Me.onGetCharacterCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous delete. DeleteCharacterAsync and BeginDeleteCharacter reach the same
        ''' contract operation with the same token and characterID.
        ''' </summary>
        Public Function DeleteCharacter(ByVal token As String, ByVal characterID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.DeleteCharacter
            ' Blocking form. The String reply is passed back untouched; the proxy does not
            ' interpret it.
            Return MyBase.Channel.DeleteCharacter(token, characterID)
        End Function
        
        ''' <summary>
        ''' Forwards all four arguments to the channel in contract order: token, characterID,
        ''' callback, asyncState.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDeleteCharacter(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginDeleteCharacter
            Return MyBase.Channel.BeginDeleteCharacter(token, characterID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' On the Async path, OnEndDeleteCharacter is the caller, passing the result that
        ''' OnBeginDeleteCharacter produced.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDeleteCharacter(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndDeleteCharacter
            Return MyBase.Channel.EndDeleteCharacter(result)
        End Function
        
        ''' <summary>
        ''' Begin step for DeleteCharacterAsync. It unpacks the two-slot array and starts the call
        ''' through BeginDeleteCharacter.
        ''' </summary>
        Private Function OnBeginDeleteCharacter(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim characterID As Integer
            token = CType(inValues(0),String)
            ' Slot 1 holds the characterID packed by DeleteCharacterAsync; Nothing would be
            ' converted to 0.
            characterID = CType(inValues(1),Integer)
            Return Me.BeginDeleteCharacter(token, characterID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String from EndDeleteCharacter as element 0. If EndDeleteCharacter throws, no
        ''' array is returned and the error travels on instead.
        ''' </summary>
        Private Function OnEndDeleteCharacter(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndDeleteCharacter(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for DeleteCharacterAsync. It runs after OnEndDeleteCharacter, whether
        ''' that returned a reply or threw.
        ''' </summary>
        Private Sub OnDeleteCharacterCompleted(ByVal state As Object)
            If (Not (Me.DeleteCharacterCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                ' With no DeleteCharacterCompleted subscriber this branch is skipped, so the
                ' outcome of the call, including any e.Error, goes unobserved.
                RaiseEvent DeleteCharacterCompleted(Me, New DeleteCharacterCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards with userState Nothing, so every completion from this overload carries
        ''' UserState Nothing.
        ''' </summary>
        Public Sub DeleteCharacterAsync(ByVal token As String, ByVal characterID As Integer)
            Me.DeleteCharacterAsync(token, characterID, Nothing)
        End Sub
        
        Public Sub DeleteCharacterAsync(ByVal token As String, ByVal characterID As Integer, ByVal userState As Object)
            ' The DeleteCharacter delegates are created here on first use and kept for the life of
            ' the proxy.
            If (Me.onBeginDeleteCharacterDelegate Is Nothing) Then
                Me.onBeginDeleteCharacterDelegate = AddressOf Me.OnBeginDeleteCharacter
            End If
            If (Me.onEndDeleteCharacterDelegate Is Nothing) Then
                Me.onEndDeleteCharacterDelegate = AddressOf Me.OnEndDeleteCharacter
            End If
            If (Me.onDeleteCharacterCompletedDelegate Is Nothing) Then
                Me.onDeleteCharacterCompletedDelegate = AddressOf Me.OnDeleteCharacterCompleted
            End If
            ' Token goes in slot 0 and characterID in slot 1. If the order were swapped, slot 0
            ' would be read as the text "7" for id 7, and slot 1 would fail to convert unless the
            ' token happened to be numeric.
            MyBase.InvokeAsync(Me.onBeginDeleteCharacterDelegate, New Object() {token, characterID}, Me.onEndDeleteCharacterDelegate, Me.onDeleteCharacterCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous create. The result is the service's String reply, handed back without
        ''' interpretation.
        ''' </summary>
        Public Function NewCharacter(ByVal token As String, ByVal name As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.NewCharacter
            ' Blocking form. name is sent exactly as typed, including surrounding spaces or an
            ' empty string.
            Return MyBase.Channel.NewCharacter(token, name)
        End Function
        
        ''' <summary>
        ''' Starts NewCharacter without blocking. token and name are passed in contract order, then
        ''' callback and asyncState.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginNewCharacter(ByVal token As String, ByVal name As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginNewCharacter
            Return MyBase.Channel.BeginNewCharacter(token, name, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Called by OnEndNewCharacter on the Async path. result must be the value that
        ''' BeginNewCharacter returned.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndNewCharacter(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndNewCharacter
            Return MyBase.Channel.EndNewCharacter(result)
        End Function
        
        ''' <summary>
        ''' Begin step for NewCharacterAsync. Slot 0 is the token and slot 1 the name, and both are
        ''' read as String.
        ''' </summary>
        Private Function OnBeginNewCharacter(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim name As String
            token = CType(inValues(0),String)
            ' name is a String slot. Nothing passes through as Nothing, and no length or character
            ' checks happen in the proxy.
            name = CType(inValues(1),String)
            Return Me.BeginNewCharacter(token, name, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Turns the EndNewCharacter reply into the one-element array that OnNewCharacterCompleted
        ''' later hands to NewCharacterCompletedEventArgs.
        ''' </summary>
        Private Function OnEndNewCharacter(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndNewCharacter(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Does no work when NewCharacterCompleted has no handler. Otherwise it builds args from e
        ''' and raises the event with Me as sender.
        ''' </summary>
        Private Sub OnNewCharacterCompleted(ByVal state As Object)
            If (Not (Me.NewCharacterCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                ' Raised on the context captured by NewCharacterAsync. Calls started on the UI
                ' thread deliver this on the UI thread.
                RaiseEvent NewCharacterCompleted(Me, New NewCharacterCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards with userState Nothing, so overlapping creates cannot be told apart in the
        ''' handler by e.UserState.
        ''' </summary>
        Public Sub NewCharacterAsync(ByVal token As String, ByVal name As String)
            Me.NewCharacterAsync(token, name, Nothing)
        End Sub
        
        Public Sub NewCharacterAsync(ByVal token As String, ByVal name As String, ByVal userState As Object)
            ' Lazy set-up of the NewCharacter triple, done once per proxy instance.
            If (Me.onBeginNewCharacterDelegate Is Nothing) Then
                Me.onBeginNewCharacterDelegate = AddressOf Me.OnBeginNewCharacter
            End If
            If (Me.onEndNewCharacterDelegate Is Nothing) Then
                Me.onEndNewCharacterDelegate = AddressOf Me.OnEndNewCharacter
            End If
            If (Me.onNewCharacterCompletedDelegate Is Nothing) Then
                Me.onNewCharacterCompletedDelegate = AddressOf Me.OnNewCharacterCompleted
            End If
            ' Token and name are both Strings, so a swapped packing order would convert without
            ' error and quietly send the name as the token.
            MyBase.InvokeAsync(Me.onBeginNewCharacterDelegate, New Object() {token, name}, Me.onEndNewCharacterDelegate, Me.onNewCharacterCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. GenerateStatsAsync and the BeginGenerateStats/EndGenerateStats pair
        ''' reach the same operation.
        ''' </summary>
        Public Function GenerateStats(ByVal token As String, ByVal characterID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GenerateStats
            ' Blocking form. Calling it repeatedly sends a new request each time; the proxy caches
            ' nothing between calls.
            Return MyBase.Channel.GenerateStats(token, characterID)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. The channel gets token, characterID, callback and asyncState in that
        ''' order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGenerateStats(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGenerateStats
            Return MyBase.Channel.BeginGenerateStats(token, characterID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a BeginGenerateStats call and returns its String. OnEndGenerateStats relies on
        ''' it for the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGenerateStats(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGenerateStats
            Return MyBase.Channel.EndGenerateStats(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GenerateStatsAsync. It reads the token and characterID slots that method
        ''' packed.
        ''' </summary>
        Private Function OnBeginGenerateStats(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim characterID As Integer
            token = CType(inValues(0),String)
            ' Nothing in slot 1 would become characterID 0 rather than failing.
            characterID = CType(inValues(1),Integer)
            Return Me.BeginGenerateStats(token, characterID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndGenerateStats reply so it reaches GenerateStatsCompletedEventArgs as
        ''' element 0 of the results.
        ''' </summary>
        Private Function OnEndGenerateStats(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGenerateStats(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step behind GenerateStatsAsync. Nothing is allocated when no handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGenerateStatsCompleted(ByVal state As Object)
            If (Not (Me.GenerateStatsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                ' Raised on the context captured by GenerateStatsAsync. Overlapping calls complete
                ' in whatever order the replies arrive.
                RaiseEvent GenerateStatsCompleted(Me, New GenerateStatsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand that passes userState Nothing to the three-argument form.
        ''' </summary>
        Public Sub GenerateStatsAsync(ByVal token As String, ByVal characterID As Integer)
            Me.GenerateStatsAsync(token, characterID, Nothing)
        End Sub
        
        Public Sub GenerateStatsAsync(ByVal token As String, ByVal characterID As Integer, ByVal userState As Object)
            ' The first GenerateStatsAsync call on this instance creates the three delegates, and
            ' later calls reuse them.
            If (Me.onBeginGenerateStatsDelegate Is Nothing) Then
                Me.onBeginGenerateStatsDelegate = AddressOf Me.OnBeginGenerateStats
            End If
            If (Me.onEndGenerateStatsDelegate Is Nothing) Then
                Me.onEndGenerateStatsDelegate = AddressOf Me.OnEndGenerateStats
            End If
            If (Me.onGenerateStatsCompletedDelegate Is Nothing) Then
                Me.onGenerateStatsCompletedDelegate = AddressOf Me.OnGenerateStatsCompleted
            End If
            ' Slot 1 carries characterID for OnBeginGenerateStats. Each call is a separate
            ' request, so two overlapping GenerateStatsAsync calls for the same character raise
            ' GenerateStatsCompleted twice, in whatever order they finish.
            MyBase.InvokeAsync(Me.onBeginGenerateStatsDelegate, New Object() {token, characterID}, Me.onEndGenerateStatsDelegate, Me.onGenerateStatsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form taking five values. The Begin/End pair and SelectRaceAsync take the
        ''' same five in the same order.
        ''' </summary>
        Public Function SelectRace(ByVal token As String, ByVal characterID As Integer, ByVal raceID As Integer, ByVal isMale As Boolean, ByVal imageName As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.SelectRace
            ' Blocking form. All five values are forwarded in order; the proxy does not check that
            ' imageName matches raceID or isMale.
            Return MyBase.Channel.SelectRace(token, characterID, raceID, isMale, imageName)
        End Function
        
        ''' <summary>
        ''' Starts SelectRace without blocking. isMale goes as a Boolean and imageName as a String,
        ''' exactly as passed.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSelectRace(ByVal token As String, ByVal characterID As Integer, ByVal raceID As Integer, ByVal isMale As Boolean, ByVal imageName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginSelectRace
            Return MyBase.Channel.BeginSelectRace(token, characterID, raceID, isMale, imageName, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginSelectRace call. The Async path reaches it through OnEndSelectRace.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSelectRace(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndSelectRace
            Return MyBase.Channel.EndSelectRace(result)
        End Function
        
        ''' <summary>
        ''' Begin step for SelectRaceAsync. It unpacks five slots in the order SelectRaceAsync packs
        ''' them.
        ''' </summary>
        Private Function OnBeginSelectRace(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim characterID As Integer
            Dim raceID As Integer
            Dim isMale As Boolean
            Dim imageName As String
            ' token is slot 0, as it is for every operation in this proxy.
            token = CType(inValues(0),String)
            ' characterID is slot 1. Nothing becomes 0, and a numeric string such as "7" becomes
            ' 7.
            characterID = CType(inValues(1),Integer)
            ' raceID comes from slot 2. A Nothing here becomes 0, the same as an explicit raceID
            ' of 0.
            raceID = CType(inValues(2),Integer)
            ' CType from Object to Boolean converts: Nothing becomes False, any nonzero number
            ' True, and the text "True" or "False" is parsed.
            isMale = CType(inValues(3),Boolean)
            ' imageName is a String slot and passes through unchanged, Nothing included.
            imageName = CType(inValues(4),String)
            Return Me.BeginSelectRace(token, characterID, raceID, isMale, imageName, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single String reply from EndSelectRace in a new one-element array.
        ''' </summary>
        Private Function OnEndSelectRace(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndSelectRace(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs once per SelectRaceAsync call and returns at once when SelectRaceCompleted has no
        ''' handler.
        ''' </summary>
        Private Sub OnSelectRaceCompleted(ByVal state As Object)
            If (Not (Me.SelectRaceCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                ' Raised on the context captured by SelectRaceAsync. With several SelectRaceAsync
                ' calls in flight, e.UserState is what ties a result to its character and race.
                RaiseEvent SelectRaceCompleted(Me, New SelectRaceCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five-argument shorthand that passes userState Nothing.
        ''' </summary>
        Public Sub SelectRaceAsync(ByVal token As String, ByVal characterID As Integer, ByVal raceID As Integer, ByVal isMale As Boolean, ByVal imageName As String)
            Me.SelectRaceAsync(token, characterID, raceID, isMale, imageName, Nothing)
        End Sub
        
        Public Sub SelectRaceAsync(ByVal token As String, ByVal characterID As Integer, ByVal raceID As Integer, ByVal isMale As Boolean, ByVal imageName As String, ByVal userState As Object)
            ' The first use on this instance creates the SelectRace triple.
            If (Me.onBeginSelectRaceDelegate Is Nothing) Then
                Me.onBeginSelectRaceDelegate = AddressOf Me.OnBeginSelectRace
            End If
            If (Me.onEndSelectRaceDelegate Is Nothing) Then
                Me.onEndSelectRaceDelegate = AddressOf Me.OnEndSelectRace
            End If
            If (Me.onSelectRaceCompletedDelegate Is Nothing) Then
                Me.onSelectRaceCompletedDelegate = AddressOf Me.OnSelectRaceCompleted
            End If
            ' Five slots: token 0, characterID 1, raceID 2, isMale 3, imageName 4. characterID and
            ' raceID are both Integers, so swapping them raises no error. Packing {token, 7, 3,
            ' ...} selects race 3 for character 7; reversed, it selects race 7 for character 3.
            MyBase.InvokeAsync(Me.onBeginSelectRaceDelegate, New Object() {token, characterID, raceID, isMale, imageName}, Me.onEndSelectRaceDelegate, Me.onSelectRaceCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. It reaches the same operation as SelectGuildAsync and
        ''' BeginSelectGuild/EndSelectGuild.
        ''' </summary>
        Public Function SelectGuild(ByVal token As String, ByVal characterID As Integer, ByVal guildID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.SelectGuild
            ' Blocking form. characterID and guildID are forwarded unchanged.
            Return MyBase.Channel.SelectGuild(token, characterID, guildID)
        End Function
        
        ''' <summary>
        ''' Starts SelectGuild without blocking. token, characterID and guildID go to the channel in
        ''' that order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSelectGuild(ByVal token As String, ByVal characterID As Integer, ByVal guildID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginSelectGuild
            Return MyBase.Channel.BeginSelectGuild(token, characterID, guildID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends a BeginSelectGuild call. OnEndSelectGuild calls it for the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSelectGuild(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndSelectGuild
            Return MyBase.Channel.EndSelectGuild(result)
        End Function
        
        ''' <summary>
        ''' Begin step for SelectGuildAsync, reading three slots.
        ''' </summary>
        Private Function OnBeginSelectGuild(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim characterID As Integer
            Dim guildID As Integer
            token = CType(inValues(0),String)
            ' characterID is slot 1. A Nothing here would be converted to 0 rather than rejected.
            characterID = CType(inValues(1),Integer)
            ' guildID is read from slot 2. Nothing becomes 0.
            guildID = CType(inValues(2),Integer)
            Return Me.BeginSelectGuild(token, characterID, guildID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndSelectGuild reply as element 0 of a fresh array.
        ''' </summary>
        Private Function OnEndSelectGuild(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndSelectGuild(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for SelectGuildAsync. No args are built unless a handler is attached.
        ''' </summary>
        Private Sub OnSelectGuildCompleted(ByVal state As Object)
            If (Not (Me.SelectGuildCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                ' Raised on the context captured by SelectGuildAsync. Check e.Error before reading
                ' the reply.
                RaiseEvent SelectGuildCompleted(Me, New SelectGuildCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub SelectGuildAsync(ByVal token As String, ByVal characterID As Integer, ByVal guildID As Integer)
            Me.SelectGuildAsync(token, characterID, guildID, Nothing)
        End Sub
        
        Public Sub SelectGuildAsync(ByVal token As String, ByVal characterID As Integer, ByVal guildID As Integer, ByVal userState As Object)
            ' Creates the SelectGuild delegates on first use and keeps them for later calls.
            If (Me.onBeginSelectGuildDelegate Is Nothing) Then
                Me.onBeginSelectGuildDelegate = AddressOf Me.OnBeginSelectGuild
            End If
            If (Me.onEndSelectGuildDelegate Is Nothing) Then
                Me.onEndSelectGuildDelegate = AddressOf Me.OnEndSelectGuild
            End If
            If (Me.onSelectGuildCompletedDelegate Is Nothing) Then
                Me.onSelectGuildCompletedDelegate = AddressOf Me.OnSelectGuildCompleted
            End If
            ' Slots: token 0, characterID 1, guildID 2. Both ids are Integers, so a swapped order
            ' converts silently and sends guild and character ids reversed.
            MyBase.InvokeAsync(Me.onBeginSelectGuildDelegate, New Object() {token, characterID, guildID}, Me.onEndSelectGuildDelegate, Me.onSelectGuildCompletedDelegate, userState)
        End Sub
        
        Public Function GetCharacterSkills(ByVal token As String, ByVal characterID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetCharacterSkills
            ' Blocking form. The reply String is returned as sent; any parsing is the caller's
            ' job.
            Return MyBase.Channel.GetCharacterSkills(token, characterID)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. characterID travels as the second contract argument after the token.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCharacterSkills(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetCharacterSkills
            Return MyBase.Channel.BeginGetCharacterSkills(token, characterID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginGetCharacterSkills. OnEndGetCharacterSkills is its caller on the Async
        ''' path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCharacterSkills(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetCharacterSkills
            Return MyBase.Channel.EndGetCharacterSkills(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetCharacterSkillsAsync, reached through
        ''' onBeginGetCharacterSkillsDelegate.
        ''' </summary>
        Private Function OnBeginGetCharacterSkills(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim characterID As Integer
            token = CType(inValues(0),String)
            ' Slot 1 holds characterID; a Nothing here becomes 0.
            characterID = CType(inValues(1),Integer)
            Return Me.BeginGetCharacterSkills(token, characterID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the reply from EndGetCharacterSkills. An exception from that call propagates
        ''' instead of producing an array.
        ''' </summary>
        Private Function OnEndGetCharacterSkills(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetCharacterSkills(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step. It raises GetCharacterSkillsCompleted only if someone has subscribed.
        ''' </summary>
        Private Sub OnGetCharacterSkillsCompleted(ByVal state As Object)
            If (Not (Me.GetCharacterSkillsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCharacterSkillsCompleted(Me, New GetCharacterSkillsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub GetCharacterSkillsAsync(ByVal token As String, ByVal characterID As Integer)
            Me.GetCharacterSkillsAsync(token, characterID, Nothing)
        End Sub
        
        Public Sub GetCharacterSkillsAsync(ByVal token As String, ByVal characterID As Integer, ByVal userState As Object)
            ' The first call creates the GetCharacterSkills triple for this instance.
            If (Me.onBeginGetCharacterSkillsDelegate Is Nothing) Then
                Me.onBeginGetCharacterSkillsDelegate = AddressOf Me.OnBeginGetCharacterSkills
            End If
            If (Me.onEndGetCharacterSkillsDelegate Is Nothing) Then
                Me.onEndGetCharacterSkillsDelegate = AddressOf Me.OnEndGetCharacterSkills
            End If
            If (Me.onGetCharacterSkillsCompletedDelegate Is Nothing) Then
                Me.onGetCharacterSkillsCompletedDelegate = AddressOf Me.OnGetCharacterSkillsCompleted
            End If
            ' Packs token and characterID, which OnBeginGetCharacterSkills reads as slots 0 and 1.
            MyBase.InvokeAsync(Me.onBeginGetCharacterSkillsDelegate, New Object() {token, characterID}, Me.onEndGetCharacterSkillsDelegate, Me.onGetCharacterSkillsCompletedDelegate, userState)
        End Sub
        
        Public Function GetCharacterItems(ByVal token As String, ByVal characterID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetCharacterItems
            ' Blocking form. The reply String is returned as sent; any parsing is the caller's
            ' job.
            Return MyBase.Channel.GetCharacterItems(token, characterID)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. token and characterID go to the channel first, then callback and
        ''' asyncState.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCharacterItems(ByVal token As String, ByVal characterID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetCharacterItems
            Return MyBase.Channel.BeginGetCharacterItems(token, characterID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginGetCharacterItems and returns the reply String. OnEndGetCharacterItems
        ''' calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCharacterItems(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetCharacterItems
            Return MyBase.Channel.EndGetCharacterItems(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetCharacterItemsAsync. It reads the token and characterID slots.
        ''' </summary>
        Private Function OnBeginGetCharacterItems(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim characterID As Integer
            token = CType(inValues(0),String)
            ' Slot 1 holds characterID; text that is not a number throws InvalidCastException.
            characterID = CType(inValues(1),Integer)
            Return Me.BeginGetCharacterItems(token, characterID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndGetCharacterItems reply as element 0 of a new array.
        ''' </summary>
        Private Function OnEndGetCharacterItems(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetCharacterItems(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for GetCharacterItemsAsync. It is skipped entirely when no handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetCharacterItemsCompleted(ByVal state As Object)
            If (Not (Me.GetCharacterItemsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCharacterItemsCompleted(Me, New GetCharacterItemsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub GetCharacterItemsAsync(ByVal token As String, ByVal characterID As Integer)
            Me.GetCharacterItemsAsync(token, characterID, Nothing)
        End Sub
        
        Public Sub GetCharacterItemsAsync(ByVal token As String, ByVal characterID As Integer, ByVal userState As Object)
            ' The first call creates the GetCharacterItems triple for this instance.
            If (Me.onBeginGetCharacterItemsDelegate Is Nothing) Then
                Me.onBeginGetCharacterItemsDelegate = AddressOf Me.OnBeginGetCharacterItems
            End If
            If (Me.onEndGetCharacterItemsDelegate Is Nothing) Then
                Me.onEndGetCharacterItemsDelegate = AddressOf Me.OnEndGetCharacterItems
            End If
            If (Me.onGetCharacterItemsCompletedDelegate Is Nothing) Then
                Me.onGetCharacterItemsCompletedDelegate = AddressOf Me.OnGetCharacterItemsCompleted
            End If
            ' Packs token and characterID, which OnBeginGetCharacterItems reads as slots 0 and 1.
            MyBase.InvokeAsync(Me.onBeginGetCharacterItemsDelegate, New Object() {token, characterID}, Me.onEndGetCharacterItemsDelegate, Me.onGetCharacterItemsCompletedDelegate, userState)
        End Sub
        
        Public Function GetRaces(ByVal token As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetRaces
            ' Blocking form with the token as its only argument. Each call makes a fresh request,
            ' and nothing is cached here.
            Return MyBase.Channel.GetRaces(token)
        End Function
        
        ''' <summary>
        ''' Starts GetRaces without blocking. The token is the only contract argument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetRaces(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetRaces
            Return MyBase.Channel.BeginGetRaces(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginGetRaces. OnEndGetRaces uses it to fetch the reply for GetRacesAsync.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetRaces(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetRaces
            Return MyBase.Channel.EndGetRaces(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetRacesAsync, reached through onBeginGetRacesDelegate.
        ''' </summary>
        Private Function OnBeginGetRaces(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            ' Only index 0 is read, so any extra slots packed by a caller would be ignored.
            token = CType(inValues(0),String)
            Return Me.BeginGetRaces(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndGetRaces reply for the completion args.
        ''' </summary>
        Private Function OnEndGetRaces(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetRaces(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for GetRacesAsync. It raises GetRacesCompleted with Me as sender when a
        ''' handler exists.
        ''' </summary>
        Private Sub OnGetRacesCompleted(ByVal state As Object)
            If (Not (Me.GetRacesCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetRacesCompleted(Me, New GetRacesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub GetRacesAsync(ByVal token As String)
            Me.GetRacesAsync(token, Nothing)
        End Sub
        
        Public Sub GetRacesAsync(ByVal token As String, ByVal userState As Object)
            ' The first call creates the GetRaces triple.
            If (Me.onBeginGetRacesDelegate Is Nothing) Then
                Me.onBeginGetRacesDelegate = AddressOf Me.OnBeginGetRaces
            End If
            If (Me.onEndGetRacesDelegate Is Nothing) Then
                Me.onEndGetRacesDelegate = AddressOf Me.OnEndGetRaces
            End If
            If (Me.onGetRacesCompletedDelegate Is Nothing) Then
                Me.onGetRacesCompletedDelegate = AddressOf Me.OnGetRacesCompleted
            End If
            ' A single slot holding the token. OnBeginGetRaces reads only index 0.
            MyBase.InvokeAsync(Me.onBeginGetRacesDelegate, New Object() {token}, Me.onEndGetRacesDelegate, Me.onGetRacesCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous lookup by raceID. GetRaceAsync and the BeginGetRace/EndGetRace pair reach
        ''' the same operation.
        ''' </summary>
        Public Function GetRace(ByVal token As String, ByVal raceID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetRace
            ' Blocking form. raceID is forwarded unchecked.
            Return MyBase.Channel.GetRace(token, raceID)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. token and raceID go to the channel in contract order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetRace(ByVal token As String, ByVal raceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetRace
            Return MyBase.Channel.BeginGetRace(token, raceID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginGetRace. OnEndGetRace calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetRace(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetRace
            Return MyBase.Channel.EndGetRace(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetRaceAsync, reading token and raceID from the packed array.
        ''' </summary>
        Private Function OnBeginGetRace(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim raceID As Integer
            token = CType(inValues(0),String)
            ' raceID is read from slot 1; Nothing becomes 0.
            raceID = CType(inValues(1),Integer)
            Return Me.BeginGetRace(token, raceID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndGetRace reply as element 0.
        ''' </summary>
        Private Function OnEndGetRace(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetRace(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for GetRaceAsync. It does nothing without a GetRaceCompleted handler.
        ''' </summary>
        Private Sub OnGetRaceCompleted(ByVal state As Object)
            If (Not (Me.GetRaceCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetRaceCompleted(Me, New GetRaceCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub GetRaceAsync(ByVal token As String, ByVal raceID As Integer)
            Me.GetRaceAsync(token, raceID, Nothing)
        End Sub
        
        Public Sub GetRaceAsync(ByVal token As String, ByVal raceID As Integer, ByVal userState As Object)
            ' The first call creates the GetRace triple for this instance.
            If (Me.onBeginGetRaceDelegate Is Nothing) Then
                Me.onBeginGetRaceDelegate = AddressOf Me.OnBeginGetRace
            End If
            If (Me.onEndGetRaceDelegate Is Nothing) Then
                Me.onEndGetRaceDelegate = AddressOf Me.OnEndGetRace
            End If
            If (Me.onGetRaceCompletedDelegate Is Nothing) Then
                Me.onGetRaceCompletedDelegate = AddressOf Me.OnGetRaceCompleted
            End If
            ' Packs token and raceID, which OnBeginGetRace reads as slots 0 and 1.
            MyBase.InvokeAsync(Me.onBeginGetRaceDelegate, New Object() {token, raceID}, Me.onEndGetRaceDelegate, Me.onGetRaceCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. GetSkillsAsync and the BeginGetSkills/EndGetSkills pair reach the same
        ''' operation.
        ''' </summary>
        Public Function GetSkills(ByVal token As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetSkills
            ' Blocking form with the token as its only argument.
            Return MyBase.Channel.GetSkills(token)
        End Function
        
        ''' <summary>
        ''' Starts GetSkills without blocking, with the token as the only contract argument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetSkills(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetSkills
            Return MyBase.Channel.BeginGetSkills(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginGetSkills. OnEndGetSkills is its caller on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetSkills(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetSkills
            Return MyBase.Channel.EndGetSkills(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetSkillsAsync. Only slot 0, the token, is read.
        ''' </summary>
        Private Function OnBeginGetSkills(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            token = CType(inValues(0),String)
            Return Me.BeginGetSkills(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndGetSkills reply as element 0 of a new array.
        ''' </summary>
        Private Function OnEndGetSkills(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetSkills(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for GetSkillsAsync. It is skipped when GetSkillsCompleted has no
        ''' handler.
        ''' </summary>
        Private Sub OnGetSkillsCompleted(ByVal state As Object)
            If (Not (Me.GetSkillsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetSkillsCompleted(Me, New GetSkillsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub GetSkillsAsync(ByVal token As String)
            Me.GetSkillsAsync(token, Nothing)
        End Sub
        
        Public Sub GetSkillsAsync(ByVal token As String, ByVal userState As Object)
            ' The first call creates the GetSkills triple.
            If (Me.onBeginGetSkillsDelegate Is Nothing) Then
                Me.onBeginGetSkillsDelegate = AddressOf Me.OnBeginGetSkills
            End If
            If (Me.onEndGetSkillsDelegate Is Nothing) Then
                Me.onEndGetSkillsDelegate = AddressOf Me.OnEndGetSkills
            End If
            If (Me.onGetSkillsCompletedDelegate Is Nothing) Then
                Me.onGetSkillsCompletedDelegate = AddressOf Me.OnGetSkillsCompleted
            End If
            ' A single slot holding the token, read by OnBeginGetSkills at index 0.
            MyBase.InvokeAsync(Me.onBeginGetSkillsDelegate, New Object() {token}, Me.onEndGetSkillsDelegate, Me.onGetSkillsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. GetItemsAsync and the BeginGetItems/EndGetItems pair reach the same
        ''' operation.
        ''' </summary>
        Public Function GetItems(ByVal token As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetItems
            ' Blocking form with the token as its only argument.
            Return MyBase.Channel.GetItems(token)
        End Function
        
        ''' <summary>
        ''' Starts GetItems without blocking, with the token as the only contract argument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetItems(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetItems
            Return MyBase.Channel.BeginGetItems(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginGetItems. OnEndGetItems calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetItems(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetItems
            Return MyBase.Channel.EndGetItems(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetItemsAsync. Only slot 0 is read.
        ''' </summary>
        Private Function OnBeginGetItems(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            token = CType(inValues(0),String)
            Return Me.BeginGetItems(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndGetItems reply for the completion args.
        ''' </summary>
        Private Function OnEndGetItems(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetItems(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for GetItemsAsync. It raises GetItemsCompleted only when subscribed.
        ''' </summary>
        Private Sub OnGetItemsCompleted(ByVal state As Object)
            If (Not (Me.GetItemsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetItemsCompleted(Me, New GetItemsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub GetItemsAsync(ByVal token As String)
            Me.GetItemsAsync(token, Nothing)
        End Sub
        
        Public Sub GetItemsAsync(ByVal token As String, ByVal userState As Object)
            ' The first call creates the GetItems triple.
            If (Me.onBeginGetItemsDelegate Is Nothing) Then
                Me.onBeginGetItemsDelegate = AddressOf Me.OnBeginGetItems
            End If
            If (Me.onEndGetItemsDelegate Is Nothing) Then
                Me.onEndGetItemsDelegate = AddressOf Me.OnEndGetItems
            End If
            If (Me.onGetItemsCompletedDelegate Is Nothing) Then
                Me.onGetItemsCompletedDelegate = AddressOf Me.OnGetItemsCompleted
            End If
            ' A single slot holding the token, read by OnBeginGetItems at index 0.
            MyBase.InvokeAsync(Me.onBeginGetItemsDelegate, New Object() {token}, Me.onEndGetItemsDelegate, Me.onGetItemsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous lookup by itemID. GetItemAsync and BeginGetItem/EndGetItem reach the same
        ''' operation.
        ''' </summary>
        Public Function GetItem(ByVal token As String, ByVal itemID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetItem
            ' Blocking form. itemID is forwarded unchecked.
            Return MyBase.Channel.GetItem(token, itemID)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. token and itemID go to the channel in contract order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetItem(ByVal token As String, ByVal itemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetItem
            Return MyBase.Channel.BeginGetItem(token, itemID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginGetItem. OnEndGetItem calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetItem(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetItem
            Return MyBase.Channel.EndGetItem(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetItemAsync, reading token and itemID.
        ''' </summary>
        Private Function OnBeginGetItem(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim itemID As Integer
            token = CType(inValues(0),String)
            ' itemID is read from slot 1; Nothing becomes 0.
            itemID = CType(inValues(1),Integer)
            Return Me.BeginGetItem(token, itemID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndGetItem reply as element 0.
        ''' </summary>
        Private Function OnEndGetItem(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetItem(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for GetItemAsync. No args are built without a handler.
        ''' </summary>
        Private Sub OnGetItemCompleted(ByVal state As Object)
            If (Not (Me.GetItemCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetItemCompleted(Me, New GetItemCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub GetItemAsync(ByVal token As String, ByVal itemID As Integer)
            Me.GetItemAsync(token, itemID, Nothing)
        End Sub
        
        Public Sub GetItemAsync(ByVal token As String, ByVal itemID As Integer, ByVal userState As Object)
            ' The first call creates the GetItem triple.
            If (Me.onBeginGetItemDelegate Is Nothing) Then
                Me.onBeginGetItemDelegate = AddressOf Me.OnBeginGetItem
            End If
            If (Me.onEndGetItemDelegate Is Nothing) Then
                Me.onEndGetItemDelegate = AddressOf Me.OnEndGetItem
            End If
            If (Me.onGetItemCompletedDelegate Is Nothing) Then
                Me.onGetItemCompletedDelegate = AddressOf Me.OnGetItemCompleted
            End If
            ' Packs token and itemID, which OnBeginGetItem reads as slots 0 and 1.
            MyBase.InvokeAsync(Me.onBeginGetItemDelegate, New Object() {token, itemID}, Me.onEndGetItemDelegate, Me.onGetItemCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. GetItemTypesAsync and the Begin/End pair reach the same operation.
        ''' </summary>
        Public Function GetItemTypes(ByVal token As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetItemTypes
            ' Blocking form with the token as its only argument.
            Return MyBase.Channel.GetItemTypes(token)
        End Function
        
        ''' <summary>
        ''' Starts GetItemTypes without blocking, with the token as the only contract argument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetItemTypes(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetItemTypes
            Return MyBase.Channel.BeginGetItemTypes(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginGetItemTypes. OnEndGetItemTypes is its Async-path caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetItemTypes(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetItemTypes
            Return MyBase.Channel.EndGetItemTypes(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetItemTypesAsync. Only slot 0 is read.
        ''' </summary>
        Private Function OnBeginGetItemTypes(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            token = CType(inValues(0),String)
            Return Me.BeginGetItemTypes(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndGetItemTypes reply as element 0.
        ''' </summary>
        Private Function OnEndGetItemTypes(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetItemTypes(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for GetItemTypesAsync, skipped when no handler is attached.
        ''' </summary>
        Private Sub OnGetItemTypesCompleted(ByVal state As Object)
            If (Not (Me.GetItemTypesCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetItemTypesCompleted(Me, New GetItemTypesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub GetItemTypesAsync(ByVal token As String)
            Me.GetItemTypesAsync(token, Nothing)
        End Sub
        
        Public Sub GetItemTypesAsync(ByVal token As String, ByVal userState As Object)
            ' The first call creates the GetItemTypes triple.
            If (Me.onBeginGetItemTypesDelegate Is Nothing) Then
                Me.onBeginGetItemTypesDelegate = AddressOf Me.OnBeginGetItemTypes
            End If
            If (Me.onEndGetItemTypesDelegate Is Nothing) Then
                Me.onEndGetItemTypesDelegate = AddressOf Me.OnEndGetItemTypes
            End If
            If (Me.onGetItemTypesCompletedDelegate Is Nothing) Then
                Me.onGetItemTypesCompletedDelegate = AddressOf Me.OnGetItemTypesCompleted
            End If
            ' A single slot holding the token, read by OnBeginGetItemTypes at index 0.
            MyBase.InvokeAsync(Me.onBeginGetItemTypesDelegate, New Object() {token}, Me.onEndGetItemTypesDelegate, Me.onGetItemTypesCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. GetClassesAsync and the BeginGetClasses/EndGetClasses pair reach the
        ''' same operation.
        ''' </summary>
        Public Function GetClasses(ByVal token As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetClasses
            ' Blocking form with the token as its only argument.
            Return MyBase.Channel.GetClasses(token)
        End Function
        
        ''' <summary>
        ''' Starts GetClasses without blocking, with the token as the only contract argument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetClasses(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetClasses
            Return MyBase.Channel.BeginGetClasses(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginGetClasses. OnEndGetClasses calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetClasses(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetClasses
            Return MyBase.Channel.EndGetClasses(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetClassesAsync. Only slot 0 is read.
        ''' </summary>
        Private Function OnBeginGetClasses(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            token = CType(inValues(0),String)
            Return Me.BeginGetClasses(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndGetClasses reply as element 0.
        ''' </summary>
        Private Function OnEndGetClasses(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetClasses(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for GetClassesAsync. It raises GetClassesCompleted only when subscribed.
        ''' </summary>
        Private Sub OnGetClassesCompleted(ByVal state As Object)
            If (Not (Me.GetClassesCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetClassesCompleted(Me, New GetClassesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub GetClassesAsync(ByVal token As String)
            Me.GetClassesAsync(token, Nothing)
        End Sub
        
        Public Sub GetClassesAsync(ByVal token As String, ByVal userState As Object)
            ' The first call creates the GetClasses triple.
            If (Me.onBeginGetClassesDelegate Is Nothing) Then
                Me.onBeginGetClassesDelegate = AddressOf Me.OnBeginGetClasses
            End If
            If (Me.onEndGetClassesDelegate Is Nothing) Then
                Me.onEndGetClassesDelegate = AddressOf Me.OnEndGetClasses
            End If
            If (Me.onGetClassesCompletedDelegate Is Nothing) Then
                Me.onGetClassesCompletedDelegate = AddressOf Me.OnGetClassesCompleted
            End If
            ' A single slot holding the token, read by OnBeginGetClasses at index 0.
            MyBase.InvokeAsync(Me.onBeginGetClassesDelegate, New Object() {token}, Me.onEndGetClassesDelegate, Me.onGetClassesCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous lookup by classID. GetClassAsync and BeginGetClass/EndGetClass reach the
        ''' same operation.
        ''' </summary>
        Public Function GetClass(ByVal token As String, ByVal classID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetClass
            ' Blocking form. classID is forwarded unchecked.
            Return MyBase.Channel.GetClass(token, classID)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. token and classID go to the channel in contract order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetClass(ByVal token As String, ByVal classID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetClass
            Return MyBase.Channel.BeginGetClass(token, classID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginGetClass. OnEndGetClass is its Async-path caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetClass(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetClass
            Return MyBase.Channel.EndGetClass(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetClassAsync, reading token and classID.
        ''' </summary>
        Private Function OnBeginGetClass(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim classID As Integer
            token = CType(inValues(0),String)
            ' classID is read from slot 1; Nothing becomes 0.
            classID = CType(inValues(1),Integer)
            Return Me.BeginGetClass(token, classID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndGetClass reply as element 0.
        ''' </summary>
        Private Function OnEndGetClass(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetClass(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for GetClassAsync, skipped without a handler.
        ''' </summary>
        Private Sub OnGetClassCompleted(ByVal state As Object)
            If (Not (Me.GetClassCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetClassCompleted(Me, New GetClassCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub GetClassAsync(ByVal token As String, ByVal classID As Integer)
            Me.GetClassAsync(token, classID, Nothing)
        End Sub
        
        Public Sub GetClassAsync(ByVal token As String, ByVal classID As Integer, ByVal userState As Object)
            ' The first call creates the GetClass triple.
            If (Me.onBeginGetClassDelegate Is Nothing) Then
                Me.onBeginGetClassDelegate = AddressOf Me.OnBeginGetClass
            End If
            If (Me.onEndGetClassDelegate Is Nothing) Then
                Me.onEndGetClassDelegate = AddressOf Me.OnEndGetClass
            End If
            If (Me.onGetClassCompletedDelegate Is Nothing) Then
                Me.onGetClassCompletedDelegate = AddressOf Me.OnGetClassCompleted
            End If
            ' Packs token and classID, which OnBeginGetClass reads as slots 0 and 1.
            MyBase.InvokeAsync(Me.onBeginGetClassDelegate, New Object() {token, classID}, Me.onEndGetClassDelegate, Me.onGetClassCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. GetGuildsAsync and the BeginGetGuilds/EndGetGuilds pair reach the same
        ''' operation.
        ''' </summary>
        Public Function GetGuilds(ByVal token As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetGuilds
            ' Blocking form with the token as its only argument.
            Return MyBase.Channel.GetGuilds(token)
        End Function
        
        ''' <summary>
        ''' Starts GetGuilds without blocking, with the token as the only contract argument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetGuilds(ByVal token As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetGuilds
            Return MyBase.Channel.BeginGetGuilds(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginGetGuilds. OnEndGetGuilds calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetGuilds(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetGuilds
            Return MyBase.Channel.EndGetGuilds(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetGuildsAsync. Only slot 0 is read.
        ''' </summary>
        Private Function OnBeginGetGuilds(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            token = CType(inValues(0),String)
            Return Me.BeginGetGuilds(token, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndGetGuilds reply as element 0.
        ''' </summary>
        Private Function OnEndGetGuilds(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetGuilds(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for GetGuildsAsync. It raises GetGuildsCompleted only when subscribed.
        ''' </summary>
        Private Sub OnGetGuildsCompleted(ByVal state As Object)
            If (Not (Me.GetGuildsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetGuildsCompleted(Me, New GetGuildsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub GetGuildsAsync(ByVal token As String)
            Me.GetGuildsAsync(token, Nothing)
        End Sub
        
        Public Sub GetGuildsAsync(ByVal token As String, ByVal userState As Object)
            ' The first call creates the GetGuilds triple.
            If (Me.onBeginGetGuildsDelegate Is Nothing) Then
                Me.onBeginGetGuildsDelegate = AddressOf Me.OnBeginGetGuilds
            End If
            If (Me.onEndGetGuildsDelegate Is Nothing) Then
                Me.onEndGetGuildsDelegate = AddressOf Me.OnEndGetGuilds
            End If
            If (Me.onGetGuildsCompletedDelegate Is Nothing) Then
                Me.onGetGuildsCompletedDelegate = AddressOf Me.OnGetGuildsCompleted
            End If
            ' A single slot holding the token, read by OnBeginGetGuilds at index 0.
            MyBase.InvokeAsync(Me.onBeginGetGuildsDelegate, New Object() {token}, Me.onEndGetGuildsDelegate, Me.onGetGuildsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous lookup by guildID. GetGuildAsync and BeginGetGuild/EndGetGuild reach the
        ''' same operation.
        ''' </summary>
        Public Function GetGuild(ByVal token As String, ByVal guildID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.GetGuild
            ' Blocking form. guildID is forwarded unchecked.
            Return MyBase.Channel.GetGuild(token, guildID)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. token and guildID go to the channel in contract order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetGuild(ByVal token As String, ByVal guildID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginGetGuild
            Return MyBase.Channel.BeginGetGuild(token, guildID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginGetGuild. OnEndGetGuild is its Async-path caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetGuild(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndGetGuild
            Return MyBase.Channel.EndGetGuild(result)
        End Function
        
        ''' <summary>
        ''' Begin step for GetGuildAsync, reading token and guildID.
        ''' </summary>
        Private Function OnBeginGetGuild(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim guildID As Integer
            token = CType(inValues(0),String)
            ' guildID is read from slot 1; Nothing becomes 0.
            guildID = CType(inValues(1),Integer)
            Return Me.BeginGetGuild(token, guildID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndGetGuild reply as element 0.
        ''' </summary>
        Private Function OnEndGetGuild(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndGetGuild(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for GetGuildAsync, skipped without a handler.
        ''' </summary>
        Private Sub OnGetGuildCompleted(ByVal state As Object)
            If (Not (Me.GetGuildCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetGuildCompleted(Me, New GetGuildCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub GetGuildAsync(ByVal token As String, ByVal guildID As Integer)
            Me.GetGuildAsync(token, guildID, Nothing)
        End Sub
        
        Public Sub GetGuildAsync(ByVal token As String, ByVal guildID As Integer, ByVal userState As Object)
            ' The first call creates the GetGuild triple.
            If (Me.onBeginGetGuildDelegate Is Nothing) Then
                Me.onBeginGetGuildDelegate = AddressOf Me.OnBeginGetGuild
            End If
            If (Me.onEndGetGuildDelegate Is Nothing) Then
                Me.onEndGetGuildDelegate = AddressOf Me.OnEndGetGuild
            End If
            If (Me.onGetGuildCompletedDelegate Is Nothing) Then
                Me.onGetGuildCompletedDelegate = AddressOf Me.OnGetGuildCompleted
            End If
            ' Packs token and guildID, which OnBeginGetGuild reads as slots 0 and 1.
            MyBase.InvokeAsync(Me.onBeginGetGuildDelegate, New Object() {token, guildID}, Me.onEndGetGuildDelegate, Me.onGetGuildCompletedDelegate, userState)
        End Sub
        
        Public Function AddRace(ByVal token As String, ByVal raceXML As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.AddRace
            ' raceXML is sent as one opaque String; the proxy neither parses nor validates it.
            ' Long XML is still subject to the binding's message size and reader quota limits,
            ' which can reject the request before it is sent or the reply when it arrives.
            Return MyBase.Channel.AddRace(token, raceXML)
        End Function
        
        ''' <summary>
        ''' Starts AddRace without blocking. raceXML goes to the channel as one String after the
        ''' token.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginAddRace(ByVal token As String, ByVal raceXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginAddRace
            Return MyBase.Channel.BeginAddRace(token, raceXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginAddRace. A request or reply rejected by the binding's size limits surfaces
        ''' as an exception here or in BeginAddRace.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndAddRace(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndAddRace
            Return MyBase.Channel.EndAddRace(result)
        End Function
        
        ''' <summary>
        ''' Begin step for AddRaceAsync, reading the token and raceXML String slots.
        ''' </summary>
        Private Function OnBeginAddRace(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim raceXML As String
            token = CType(inValues(0),String)
            ' raceXML passes through as given, Nothing included.
            raceXML = CType(inValues(1),String)
            Return Me.BeginAddRace(token, raceXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndAddRace reply as element 0 of a new array.
        ''' </summary>
        Private Function OnEndAddRace(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndAddRace(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for AddRaceAsync. No args are built unless AddRaceCompleted has a
        ''' handler.
        ''' </summary>
        Private Sub OnAddRaceCompleted(ByVal state As Object)
            If (Not (Me.AddRaceCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                ' Raised on the context captured by AddRaceAsync. Without a subscriber, the reply
                ' and any error are dropped.
                RaiseEvent AddRaceCompleted(Me, New AddRaceCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub AddRaceAsync(ByVal token As String, ByVal raceXML As String)
            Me.AddRaceAsync(token, raceXML, Nothing)
        End Sub
        
        Public Sub AddRaceAsync(ByVal token As String, ByVal raceXML As String, ByVal userState As Object)
            ' The first call creates the AddRace triple for this instance.
            If (Me.onBeginAddRaceDelegate Is Nothing) Then
                Me.onBeginAddRaceDelegate = AddressOf Me.OnBeginAddRace
            End If
            If (Me.onEndAddRaceDelegate Is Nothing) Then
                Me.onEndAddRaceDelegate = AddressOf Me.OnEndAddRace
            End If
            If (Me.onAddRaceCompletedDelegate Is Nothing) Then
                Me.onAddRaceCompletedDelegate = AddressOf Me.OnAddRaceCompleted
            End If
            ' Token and raceXML are both Strings, so a swapped order would convert without error
            ' and send the XML as the token.
            MyBase.InvokeAsync(Me.onBeginAddRaceDelegate, New Object() {token, raceXML}, Me.onEndAddRaceDelegate, Me.onAddRaceCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. UpdateRaceAsync and BeginUpdateRace/EndUpdateRace carry the same token
        ''' and raceXML.
        ''' </summary>
        Public Function UpdateRace(ByVal token As String, ByVal raceXML As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.UpdateRace
            ' Blocking form. raceXML travels as one String under the same binding size limits as
            ' AddRace.
            Return MyBase.Channel.UpdateRace(token, raceXML)
        End Function
        
        ''' <summary>
        ''' Starts UpdateRace without blocking. token then raceXML go to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginUpdateRace(ByVal token As String, ByVal raceXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginUpdateRace
            Return MyBase.Channel.BeginUpdateRace(token, raceXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginUpdateRace. OnEndUpdateRace calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndUpdateRace(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndUpdateRace
            Return MyBase.Channel.EndUpdateRace(result)
        End Function
        
        ''' <summary>
        ''' Begin step for UpdateRaceAsync, reading two String slots.
        ''' </summary>
        Private Function OnBeginUpdateRace(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim raceXML As String
            token = CType(inValues(0),String)
            ' raceXML is a String slot and is not parsed here.
            raceXML = CType(inValues(1),String)
            Return Me.BeginUpdateRace(token, raceXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndUpdateRace reply as element 0.
        ''' </summary>
        Private Function OnEndUpdateRace(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndUpdateRace(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for UpdateRaceAsync, skipped without a handler.
        ''' </summary>
        Private Sub OnUpdateRaceCompleted(ByVal state As Object)
            If (Not (Me.UpdateRaceCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent UpdateRaceCompleted(Me, New UpdateRaceCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub UpdateRaceAsync(ByVal token As String, ByVal raceXML As String)
            Me.UpdateRaceAsync(token, raceXML, Nothing)
        End Sub
        
        Public Sub UpdateRaceAsync(ByVal token As String, ByVal raceXML As String, ByVal userState As Object)
            ' The first call creates the UpdateRace triple.
            If (Me.onBeginUpdateRaceDelegate Is Nothing) Then
                Me.onBeginUpdateRaceDelegate = AddressOf Me.OnBeginUpdateRace
            End If
            If (Me.onEndUpdateRaceDelegate Is Nothing) Then
                Me.onEndUpdateRaceDelegate = AddressOf Me.OnEndUpdateRace
            End If
            If (Me.onUpdateRaceCompletedDelegate Is Nothing) Then
                Me.onUpdateRaceCompletedDelegate = AddressOf Me.OnUpdateRaceCompleted
            End If
            ' Token in slot 0, raceXML in slot 1, matching OnBeginUpdateRace.
            MyBase.InvokeAsync(Me.onBeginUpdateRaceDelegate, New Object() {token, raceXML}, Me.onEndUpdateRaceDelegate, Me.onUpdateRaceCompletedDelegate, userState)
        End Sub
        
        Public Function DeleteRace(ByVal token As String, ByVal raceID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.DeleteRace
            ' Blocking form. raceID is forwarded unchecked, so 0 or a negative id reaches the
            ' service unchanged.
            Return MyBase.Channel.DeleteRace(token, raceID)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of DeleteRace. token and raceID go to the channel in contract order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDeleteRace(ByVal token As String, ByVal raceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginDeleteRace
            Return MyBase.Channel.BeginDeleteRace(token, raceID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginDeleteRace. OnEndDeleteRace is its Async-path caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDeleteRace(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndDeleteRace
            Return MyBase.Channel.EndDeleteRace(result)
        End Function
        
        ''' <summary>
        ''' Begin step for DeleteRaceAsync, reading token and raceID.
        ''' </summary>
        Private Function OnBeginDeleteRace(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim raceID As Integer
            token = CType(inValues(0),String)
            ' raceID is read from slot 1; Nothing becomes 0.
            raceID = CType(inValues(1),Integer)
            Return Me.BeginDeleteRace(token, raceID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndDeleteRace reply as element 0.
        ''' </summary>
        Private Function OnEndDeleteRace(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndDeleteRace(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for DeleteRaceAsync. It returns at once when no handler is attached.
        ''' </summary>
        Private Sub OnDeleteRaceCompleted(ByVal state As Object)
            If (Not (Me.DeleteRaceCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                ' Raised on the context captured by DeleteRaceAsync. Check e.Error before reading
                ' the reply.
                RaiseEvent DeleteRaceCompleted(Me, New DeleteRaceCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub DeleteRaceAsync(ByVal token As String, ByVal raceID As Integer)
            Me.DeleteRaceAsync(token, raceID, Nothing)
        End Sub
        
        Public Sub DeleteRaceAsync(ByVal token As String, ByVal raceID As Integer, ByVal userState As Object)
            ' The first call creates the DeleteRace triple.
            If (Me.onBeginDeleteRaceDelegate Is Nothing) Then
                Me.onBeginDeleteRaceDelegate = AddressOf Me.OnBeginDeleteRace
            End If
            If (Me.onEndDeleteRaceDelegate Is Nothing) Then
                Me.onEndDeleteRaceDelegate = AddressOf Me.OnEndDeleteRace
            End If
            If (Me.onDeleteRaceCompletedDelegate Is Nothing) Then
                Me.onDeleteRaceCompletedDelegate = AddressOf Me.OnDeleteRaceCompleted
            End If
            ' Packs token and raceID, which OnBeginDeleteRace reads as slots 0 and 1.
            MyBase.InvokeAsync(Me.onBeginDeleteRaceDelegate, New Object() {token, raceID}, Me.onEndDeleteRaceDelegate, Me.onDeleteRaceCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. AddSkillAsync and BeginAddSkill/EndAddSkill take the same three
        ''' Strings in the same order.
        ''' </summary>
        Public Function AddSkill(ByVal token As String, ByVal name As String, ByVal description As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.AddSkill
            ' Blocking form. name and description are forwarded unchanged.
            Return MyBase.Channel.AddSkill(token, name, description)
        End Function
        
        ''' <summary>
        ''' Starts AddSkill without blocking. token, name and description are passed in contract
        ''' order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginAddSkill(ByVal token As String, ByVal name As String, ByVal description As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginAddSkill
            Return MyBase.Channel.BeginAddSkill(token, name, description, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginAddSkill. OnEndAddSkill calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndAddSkill(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndAddSkill
            Return MyBase.Channel.EndAddSkill(result)
        End Function
        
        ''' <summary>
        ''' Begin step for AddSkillAsync, reading three String slots.
        ''' </summary>
        Private Function OnBeginAddSkill(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim name As String
            Dim description As String
            token = CType(inValues(0),String)
            ' name is slot 1 and, like description, passes through unchanged.
            name = CType(inValues(1),String)
            ' description is read from slot 2. An empty string and Nothing are passed on as they
            ' are, and they stay distinct values.
            description = CType(inValues(2),String)
            Return Me.BeginAddSkill(token, name, description, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndAddSkill reply as element 0.
        ''' </summary>
        Private Function OnEndAddSkill(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndAddSkill(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for AddSkillAsync, skipped without a handler.
        ''' </summary>
        Private Sub OnAddSkillCompleted(ByVal state As Object)
            If (Not (Me.AddSkillCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent AddSkillCompleted(Me, New AddSkillCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub AddSkillAsync(ByVal token As String, ByVal name As String, ByVal description As String)
            Me.AddSkillAsync(token, name, description, Nothing)
        End Sub
        
        Public Sub AddSkillAsync(ByVal token As String, ByVal name As String, ByVal description As String, ByVal userState As Object)
            ' The first call creates the AddSkill triple.
            If (Me.onBeginAddSkillDelegate Is Nothing) Then
                Me.onBeginAddSkillDelegate = AddressOf Me.OnBeginAddSkill
            End If
            If (Me.onEndAddSkillDelegate Is Nothing) Then
                Me.onEndAddSkillDelegate = AddressOf Me.OnEndAddSkill
            End If
            If (Me.onAddSkillCompletedDelegate Is Nothing) Then
                Me.onAddSkillCompletedDelegate = AddressOf Me.OnAddSkillCompleted
            End If
            ' Slots: token 0, name 1, description 2. All three are Strings, so any reordering
            ' converts silently; name and description would be stored swapped with no error.
            MyBase.InvokeAsync(Me.onBeginAddSkillDelegate, New Object() {token, name, description}, Me.onEndAddSkillDelegate, Me.onAddSkillCompletedDelegate, userState)
        End Sub
        
        Public Function UpdateSkill(ByVal token As String, ByVal skillID As Integer, ByVal name As String, ByVal description As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.UpdateSkill
            ' Blocking form. skillID identifies the record; name and description are sent as
            ' given.
            Return MyBase.Channel.UpdateSkill(token, skillID, name, description)
        End Function
        
        ''' <summary>
        ''' Starts UpdateSkill without blocking. The four values go to the channel in contract
        ''' order: token, skillID, name, description.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginUpdateSkill(ByVal token As String, ByVal skillID As Integer, ByVal name As String, ByVal description As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginUpdateSkill
            Return MyBase.Channel.BeginUpdateSkill(token, skillID, name, description, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginUpdateSkill. OnEndUpdateSkill is its Async-path caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndUpdateSkill(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndUpdateSkill
            Return MyBase.Channel.EndUpdateSkill(result)
        End Function
        
        ''' <summary>
        ''' Begin step for UpdateSkillAsync, reading four slots.
        ''' </summary>
        Private Function OnBeginUpdateSkill(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim skillID As Integer
            Dim name As String
            Dim description As String
            token = CType(inValues(0),String)
            ' skillID is read from slot 1. Nothing becomes 0 and "12" becomes 12.
            skillID = CType(inValues(1),Integer)
            ' name is slot 2 and description slot 3. Both are Strings and pass through unchanged,
            ' Nothing included.
            name = CType(inValues(2),String)
            description = CType(inValues(3),String)
            Return Me.BeginUpdateSkill(token, skillID, name, description, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndUpdateSkill reply as element 0.
        ''' </summary>
        Private Function OnEndUpdateSkill(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndUpdateSkill(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for UpdateSkillAsync. It raises UpdateSkillCompleted only when
        ''' subscribed.
        ''' </summary>
        Private Sub OnUpdateSkillCompleted(ByVal state As Object)
            If (Not (Me.UpdateSkillCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent UpdateSkillCompleted(Me, New UpdateSkillCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub UpdateSkillAsync(ByVal token As String, ByVal skillID As Integer, ByVal name As String, ByVal description As String)
            Me.UpdateSkillAsync(token, skillID, name, description, Nothing)
        End Sub
        
        Public Sub UpdateSkillAsync(ByVal token As String, ByVal skillID As Integer, ByVal name As String, ByVal description As String, ByVal userState As Object)
            ' The first call creates the UpdateSkill triple.
            If (Me.onBeginUpdateSkillDelegate Is Nothing) Then
                Me.onBeginUpdateSkillDelegate = AddressOf Me.OnBeginUpdateSkill
            End If
            If (Me.onEndUpdateSkillDelegate Is Nothing) Then
                Me.onEndUpdateSkillDelegate = AddressOf Me.OnEndUpdateSkill
            End If
            If (Me.onUpdateSkillCompletedDelegate Is Nothing) Then
                Me.onUpdateSkillCompletedDelegate = AddressOf Me.OnUpdateSkillCompleted
            End If
            ' Slots: token 0, skillID 1, name 2, description 3. Only skillID is an Integer, so
            ' moving it out of slot 1 makes the conversion of a non-numeric String throw
            ' InvalidCastException, while swapping name and description goes unnoticed.
            MyBase.InvokeAsync(Me.onBeginUpdateSkillDelegate, New Object() {token, skillID, name, description}, Me.onEndUpdateSkillDelegate, Me.onUpdateSkillCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. DeleteSkillAsync and BeginDeleteSkill/EndDeleteSkill reach the same
        ''' operation.
        ''' </summary>
        Public Function DeleteSkill(ByVal token As String, ByVal skillID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.DeleteSkill
            ' Blocking form. skillID is forwarded unchecked.
            Return MyBase.Channel.DeleteSkill(token, skillID)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. token and skillID go to the channel in contract order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDeleteSkill(ByVal token As String, ByVal skillID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginDeleteSkill
            Return MyBase.Channel.BeginDeleteSkill(token, skillID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginDeleteSkill. OnEndDeleteSkill calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDeleteSkill(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndDeleteSkill
            Return MyBase.Channel.EndDeleteSkill(result)
        End Function
        
        ''' <summary>
        ''' Begin step for DeleteSkillAsync, reading token and skillID.
        ''' </summary>
        Private Function OnBeginDeleteSkill(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim skillID As Integer
            token = CType(inValues(0),String)
            ' skillID is read from slot 1; Nothing becomes 0.
            skillID = CType(inValues(1),Integer)
            Return Me.BeginDeleteSkill(token, skillID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndDeleteSkill reply as element 0.
        ''' </summary>
        Private Function OnEndDeleteSkill(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndDeleteSkill(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for DeleteSkillAsync, skipped without a handler.
        ''' </summary>
        Private Sub OnDeleteSkillCompleted(ByVal state As Object)
            If (Not (Me.DeleteSkillCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                ' Raised on the context captured by DeleteSkillAsync. With overlapping calls,
                ' e.UserState is the only way to match a completion to its request.
                RaiseEvent DeleteSkillCompleted(Me, New DeleteSkillCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub DeleteSkillAsync(ByVal token As String, ByVal skillID As Integer)
            Me.DeleteSkillAsync(token, skillID, Nothing)
        End Sub
        
        Public Sub DeleteSkillAsync(ByVal token As String, ByVal skillID As Integer, ByVal userState As Object)
            ' The first call creates the DeleteSkill triple.
            If (Me.onBeginDeleteSkillDelegate Is Nothing) Then
                Me.onBeginDeleteSkillDelegate = AddressOf Me.OnBeginDeleteSkill
            End If
            If (Me.onEndDeleteSkillDelegate Is Nothing) Then
                Me.onEndDeleteSkillDelegate = AddressOf Me.OnEndDeleteSkill
            End If
            If (Me.onDeleteSkillCompletedDelegate Is Nothing) Then
                Me.onDeleteSkillCompletedDelegate = AddressOf Me.OnDeleteSkillCompleted
            End If
            ' Packs token and skillID, which OnBeginDeleteSkill reads as slots 0 and 1.
            MyBase.InvokeAsync(Me.onBeginDeleteSkillDelegate, New Object() {token, skillID}, Me.onEndDeleteSkillDelegate, Me.onDeleteSkillCompletedDelegate, userState)
        End Sub
        
        Public Function AddItem(ByVal token As String, ByVal itemXML As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.AddItem
            ' itemXML is sent as one opaque String and is not checked here. Large XML is bounded
            ' by the binding's message size and reader quotas.
            Return MyBase.Channel.AddItem(token, itemXML)
        End Function
        
        ''' <summary>
        ''' Starts AddItem without blocking. itemXML goes as one String after the token.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginAddItem(ByVal token As String, ByVal itemXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginAddItem
            Return MyBase.Channel.BeginAddItem(token, itemXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginAddItem. Errors from the call, including size-limit rejections, are thrown
        ''' here if not already thrown by BeginAddItem.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndAddItem(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndAddItem
            Return MyBase.Channel.EndAddItem(result)
        End Function
        
        ''' <summary>
        ''' Begin step for AddItemAsync, reading two String slots.
        ''' </summary>
        Private Function OnBeginAddItem(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim itemXML As String
            token = CType(inValues(0),String)
            ' itemXML passes through as given, Nothing included.
            itemXML = CType(inValues(1),String)
            Return Me.BeginAddItem(token, itemXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndAddItem reply as element 0.
        ''' </summary>
        Private Function OnEndAddItem(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndAddItem(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for AddItemAsync. It raises AddItemCompleted only when subscribed.
        ''' </summary>
        Private Sub OnAddItemCompleted(ByVal state As Object)
            If (Not (Me.AddItemCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent AddItemCompleted(Me, New AddItemCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub AddItemAsync(ByVal token As String, ByVal itemXML As String)
            Me.AddItemAsync(token, itemXML, Nothing)
        End Sub
        
        Public Sub AddItemAsync(ByVal token As String, ByVal itemXML As String, ByVal userState As Object)
            ' The first call creates the AddItem triple.
            If (Me.onBeginAddItemDelegate Is Nothing) Then
                Me.onBeginAddItemDelegate = AddressOf Me.OnBeginAddItem
            End If
            If (Me.onEndAddItemDelegate Is Nothing) Then
                Me.onEndAddItemDelegate = AddressOf Me.OnEndAddItem
            End If
            If (Me.onAddItemCompletedDelegate Is Nothing) Then
                Me.onAddItemCompletedDelegate = AddressOf Me.OnAddItemCompleted
            End If
            ' Token and itemXML are both Strings, so a swapped order would go undetected.
            MyBase.InvokeAsync(Me.onBeginAddItemDelegate, New Object() {token, itemXML}, Me.onEndAddItemDelegate, Me.onAddItemCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. UpdateItemAsync and BeginUpdateItem/EndUpdateItem carry the same token
        ''' and itemXML.
        ''' </summary>
        Public Function UpdateItem(ByVal token As String, ByVal itemXML As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.UpdateItem
            ' Blocking form. itemXML is sent under the same binding limits as AddItem.
            Return MyBase.Channel.UpdateItem(token, itemXML)
        End Function
        
        ''' <summary>
        ''' Starts UpdateItem without blocking. token then itemXML go to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginUpdateItem(ByVal token As String, ByVal itemXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginUpdateItem
            Return MyBase.Channel.BeginUpdateItem(token, itemXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginUpdateItem. OnEndUpdateItem is its Async-path caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndUpdateItem(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndUpdateItem
            Return MyBase.Channel.EndUpdateItem(result)
        End Function
        
        ''' <summary>
        ''' Begin step for UpdateItemAsync, reading two String slots.
        ''' </summary>
        Private Function OnBeginUpdateItem(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim itemXML As String
            token = CType(inValues(0),String)
            ' itemXML is a String slot and is not parsed here.
            itemXML = CType(inValues(1),String)
            Return Me.BeginUpdateItem(token, itemXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndUpdateItem reply as element 0.
        ''' </summary>
        Private Function OnEndUpdateItem(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndUpdateItem(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for UpdateItemAsync, skipped without a handler.
        ''' </summary>
        Private Sub OnUpdateItemCompleted(ByVal state As Object)
            If (Not (Me.UpdateItemCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent UpdateItemCompleted(Me, New UpdateItemCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub UpdateItemAsync(ByVal token As String, ByVal itemXML As String)
            Me.UpdateItemAsync(token, itemXML, Nothing)
        End Sub
        
        Public Sub UpdateItemAsync(ByVal token As String, ByVal itemXML As String, ByVal userState As Object)
            ' The first call creates the UpdateItem triple.
            If (Me.onBeginUpdateItemDelegate Is Nothing) Then
                Me.onBeginUpdateItemDelegate = AddressOf Me.OnBeginUpdateItem
            End If
            If (Me.onEndUpdateItemDelegate Is Nothing) Then
                Me.onEndUpdateItemDelegate = AddressOf Me.OnEndUpdateItem
            End If
            If (Me.onUpdateItemCompletedDelegate Is Nothing) Then
                Me.onUpdateItemCompletedDelegate = AddressOf Me.OnUpdateItemCompleted
            End If
            ' Token in slot 0, itemXML in slot 1, matching OnBeginUpdateItem.
            MyBase.InvokeAsync(Me.onBeginUpdateItemDelegate, New Object() {token, itemXML}, Me.onEndUpdateItemDelegate, Me.onUpdateItemCompletedDelegate, userState)
        End Sub
        
        Public Function DeleteItem(ByVal token As String, ByVal itemID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.DeleteItem
            ' Blocking form. itemID is forwarded unchecked.
            Return MyBase.Channel.DeleteItem(token, itemID)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of DeleteItem. token and itemID go to the channel in contract order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDeleteItem(ByVal token As String, ByVal itemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginDeleteItem
            Return MyBase.Channel.BeginDeleteItem(token, itemID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginDeleteItem. OnEndDeleteItem calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDeleteItem(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndDeleteItem
            Return MyBase.Channel.EndDeleteItem(result)
        End Function
        
        ''' <summary>
        ''' Begin step for DeleteItemAsync, reading token and itemID.
        ''' </summary>
        Private Function OnBeginDeleteItem(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim itemID As Integer
            token = CType(inValues(0),String)
            ' itemID is read from slot 1; Nothing becomes 0.
            itemID = CType(inValues(1),Integer)
            Return Me.BeginDeleteItem(token, itemID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndDeleteItem reply as element 0.
        ''' </summary>
        Private Function OnEndDeleteItem(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndDeleteItem(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for DeleteItemAsync. No args are built without a handler.
        ''' </summary>
        Private Sub OnDeleteItemCompleted(ByVal state As Object)
            If (Not (Me.DeleteItemCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                ' Raised on the context captured by DeleteItemAsync. e.Cancelled and e.UserState
                ' are passed through unchanged.
                RaiseEvent DeleteItemCompleted(Me, New DeleteItemCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub DeleteItemAsync(ByVal token As String, ByVal itemID As Integer)
            Me.DeleteItemAsync(token, itemID, Nothing)
        End Sub
        
        Public Sub DeleteItemAsync(ByVal token As String, ByVal itemID As Integer, ByVal userState As Object)
            ' The first call creates the DeleteItem triple.
            If (Me.onBeginDeleteItemDelegate Is Nothing) Then
                Me.onBeginDeleteItemDelegate = AddressOf Me.OnBeginDeleteItem
            End If
            If (Me.onEndDeleteItemDelegate Is Nothing) Then
                Me.onEndDeleteItemDelegate = AddressOf Me.OnEndDeleteItem
            End If
            If (Me.onDeleteItemCompletedDelegate Is Nothing) Then
                Me.onDeleteItemCompletedDelegate = AddressOf Me.OnDeleteItemCompleted
            End If
            ' Packs token and itemID, which OnBeginDeleteItem reads as slots 0 and 1.
            MyBase.InvokeAsync(Me.onBeginDeleteItemDelegate, New Object() {token, itemID}, Me.onEndDeleteItemDelegate, Me.onDeleteItemCompletedDelegate, userState)
        End Sub
        
        Public Function AddClass(ByVal token As String, ByVal classXML As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.AddClass
            ' classXML is sent as one opaque String and is not checked here. Large XML is bounded
            ' by the binding's message size and reader quotas.
            Return MyBase.Channel.AddClass(token, classXML)
        End Function
        
        ''' <summary>
        ''' Starts AddClass without blocking. classXML goes as one String after the token.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginAddClass(ByVal token As String, ByVal classXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginAddClass
            Return MyBase.Channel.BeginAddClass(token, classXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginAddClass. OnEndAddClass is its Async-path caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndAddClass(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndAddClass
            Return MyBase.Channel.EndAddClass(result)
        End Function
        
        ''' <summary>
        ''' Begin step for AddClassAsync, reading two String slots.
        ''' </summary>
        Private Function OnBeginAddClass(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim classXML As String
            token = CType(inValues(0),String)
            ' classXML passes through as given, Nothing included.
            classXML = CType(inValues(1),String)
            Return Me.BeginAddClass(token, classXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndAddClass reply as element 0.
        ''' </summary>
        Private Function OnEndAddClass(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndAddClass(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for AddClassAsync. It raises AddClassCompleted only when subscribed.
        ''' </summary>
        Private Sub OnAddClassCompleted(ByVal state As Object)
            If (Not (Me.AddClassCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent AddClassCompleted(Me, New AddClassCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub AddClassAsync(ByVal token As String, ByVal classXML As String)
            Me.AddClassAsync(token, classXML, Nothing)
        End Sub
        
        Public Sub AddClassAsync(ByVal token As String, ByVal classXML As String, ByVal userState As Object)
            ' The first call creates the AddClass triple.
            If (Me.onBeginAddClassDelegate Is Nothing) Then
                Me.onBeginAddClassDelegate = AddressOf Me.OnBeginAddClass
            End If
            If (Me.onEndAddClassDelegate Is Nothing) Then
                Me.onEndAddClassDelegate = AddressOf Me.OnEndAddClass
            End If
            If (Me.onAddClassCompletedDelegate Is Nothing) Then
                Me.onAddClassCompletedDelegate = AddressOf Me.OnAddClassCompleted
            End If
            ' Token and classXML are both Strings, so a swapped order would go undetected.
            MyBase.InvokeAsync(Me.onBeginAddClassDelegate, New Object() {token, classXML}, Me.onEndAddClassDelegate, Me.onAddClassCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. UpdateClassAsync and BeginUpdateClass/EndUpdateClass carry the same
        ''' token and classXML.
        ''' </summary>
        Public Function UpdateClass(ByVal token As String, ByVal classXML As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.UpdateClass
            ' Blocking form. classXML is sent under the same binding limits as AddClass.
            Return MyBase.Channel.UpdateClass(token, classXML)
        End Function
        
        ''' <summary>
        ''' Starts UpdateClass without blocking. token then classXML go to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginUpdateClass(ByVal token As String, ByVal classXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginUpdateClass
            Return MyBase.Channel.BeginUpdateClass(token, classXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginUpdateClass. OnEndUpdateClass calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndUpdateClass(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndUpdateClass
            Return MyBase.Channel.EndUpdateClass(result)
        End Function
        
        ''' <summary>
        ''' Begin step for UpdateClassAsync, reading two String slots.
        ''' </summary>
        Private Function OnBeginUpdateClass(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim classXML As String
            token = CType(inValues(0),String)
            ' classXML is a String slot and is not parsed here.
            classXML = CType(inValues(1),String)
            Return Me.BeginUpdateClass(token, classXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndUpdateClass reply as element 0.
        ''' </summary>
        Private Function OnEndUpdateClass(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndUpdateClass(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for UpdateClassAsync, skipped without a handler.
        ''' </summary>
        Private Sub OnUpdateClassCompleted(ByVal state As Object)
            If (Not (Me.UpdateClassCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent UpdateClassCompleted(Me, New UpdateClassCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub UpdateClassAsync(ByVal token As String, ByVal classXML As String)
            Me.UpdateClassAsync(token, classXML, Nothing)
        End Sub
        
        Public Sub UpdateClassAsync(ByVal token As String, ByVal classXML As String, ByVal userState As Object)
            ' The first call creates the UpdateClass triple.
            If (Me.onBeginUpdateClassDelegate Is Nothing) Then
                Me.onBeginUpdateClassDelegate = AddressOf Me.OnBeginUpdateClass
            End If
            If (Me.onEndUpdateClassDelegate Is Nothing) Then
                Me.onEndUpdateClassDelegate = AddressOf Me.OnEndUpdateClass
            End If
            If (Me.onUpdateClassCompletedDelegate Is Nothing) Then
                Me.onUpdateClassCompletedDelegate = AddressOf Me.OnUpdateClassCompleted
            End If
            ' Token in slot 0, classXML in slot 1, matching OnBeginUpdateClass.
            MyBase.InvokeAsync(Me.onBeginUpdateClassDelegate, New Object() {token, classXML}, Me.onEndUpdateClassDelegate, Me.onUpdateClassCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. DeleteClassAsync and BeginDeleteClass/EndDeleteClass reach the same
        ''' operation.
        ''' </summary>
        Public Function DeleteClass(ByVal token As String, ByVal classID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.DeleteClass
            ' Blocking form. classID is forwarded unchecked.
            Return MyBase.Channel.DeleteClass(token, classID)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. token and classID go to the channel in contract order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDeleteClass(ByVal token As String, ByVal classID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginDeleteClass
            Return MyBase.Channel.BeginDeleteClass(token, classID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginDeleteClass. OnEndDeleteClass is its Async-path caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDeleteClass(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndDeleteClass
            Return MyBase.Channel.EndDeleteClass(result)
        End Function
        
        ''' <summary>
        ''' Begin step for DeleteClassAsync, reading token and classID.
        ''' </summary>
        Private Function OnBeginDeleteClass(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim classID As Integer
            token = CType(inValues(0),String)
            ' classID is read from slot 1; Nothing becomes 0.
            classID = CType(inValues(1),Integer)
            Return Me.BeginDeleteClass(token, classID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndDeleteClass reply as element 0.
        ''' </summary>
        Private Function OnEndDeleteClass(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndDeleteClass(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for DeleteClassAsync. It returns at once when no handler is attached.
        ''' </summary>
        Private Sub OnDeleteClassCompleted(ByVal state As Object)
            If (Not (Me.DeleteClassCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                ' Raised on the context captured by DeleteClassAsync. Without a subscriber, the
                ' reply is discarded.
                RaiseEvent DeleteClassCompleted(Me, New DeleteClassCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub DeleteClassAsync(ByVal token As String, ByVal classID As Integer)
            Me.DeleteClassAsync(token, classID, Nothing)
        End Sub
        
        Public Sub DeleteClassAsync(ByVal token As String, ByVal classID As Integer, ByVal userState As Object)
            ' The first call creates the DeleteClass triple.
            If (Me.onBeginDeleteClassDelegate Is Nothing) Then
                Me.onBeginDeleteClassDelegate = AddressOf Me.OnBeginDeleteClass
            End If
            If (Me.onEndDeleteClassDelegate Is Nothing) Then
                Me.onEndDeleteClassDelegate = AddressOf Me.OnEndDeleteClass
            End If
            If (Me.onDeleteClassCompletedDelegate Is Nothing) Then
                Me.onDeleteClassCompletedDelegate = AddressOf Me.OnDeleteClassCompleted
            End If
            ' Packs token and classID, which OnBeginDeleteClass reads as slots 0 and 1.
            MyBase.InvokeAsync(Me.onBeginDeleteClassDelegate, New Object() {token, classID}, Me.onEndDeleteClassDelegate, Me.onDeleteClassCompletedDelegate, userState)
        End Sub
        
        Public Function AddGuild(ByVal token As String, ByVal guildXML As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.AddGuild
            ' guildXML is sent as one opaque String and is not checked here. Large XML is bounded
            ' by the binding's message size and reader quotas.
            Return MyBase.Channel.AddGuild(token, guildXML)
        End Function
        
        ''' <summary>
        ''' Starts AddGuild without blocking. guildXML goes as one String after the token.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginAddGuild(ByVal token As String, ByVal guildXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginAddGuild
            Return MyBase.Channel.BeginAddGuild(token, guildXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginAddGuild. OnEndAddGuild calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndAddGuild(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndAddGuild
            Return MyBase.Channel.EndAddGuild(result)
        End Function
        
        ''' <summary>
        ''' Begin step for AddGuildAsync, reading two String slots.
        ''' </summary>
        Private Function OnBeginAddGuild(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim guildXML As String
            token = CType(inValues(0),String)
            ' guildXML passes through as given, Nothing included.
            guildXML = CType(inValues(1),String)
            Return Me.BeginAddGuild(token, guildXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndAddGuild reply as element 0.
        ''' </summary>
        Private Function OnEndAddGuild(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndAddGuild(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for AddGuildAsync. It raises AddGuildCompleted only when subscribed.
        ''' </summary>
        Private Sub OnAddGuildCompleted(ByVal state As Object)
            If (Not (Me.AddGuildCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent AddGuildCompleted(Me, New AddGuildCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub AddGuildAsync(ByVal token As String, ByVal guildXML As String)
            Me.AddGuildAsync(token, guildXML, Nothing)
        End Sub
        
        Public Sub AddGuildAsync(ByVal token As String, ByVal guildXML As String, ByVal userState As Object)
            ' The first call creates the AddGuild triple.
            If (Me.onBeginAddGuildDelegate Is Nothing) Then
                Me.onBeginAddGuildDelegate = AddressOf Me.OnBeginAddGuild
            End If
            If (Me.onEndAddGuildDelegate Is Nothing) Then
                Me.onEndAddGuildDelegate = AddressOf Me.OnEndAddGuild
            End If
            If (Me.onAddGuildCompletedDelegate Is Nothing) Then
                Me.onAddGuildCompletedDelegate = AddressOf Me.OnAddGuildCompleted
            End If
            ' Token and guildXML are both Strings, so a swapped order would go undetected.
            MyBase.InvokeAsync(Me.onBeginAddGuildDelegate, New Object() {token, guildXML}, Me.onEndAddGuildDelegate, Me.onAddGuildCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form. UpdateGuildAsync and BeginUpdateGuild/EndUpdateGuild carry the same
        ''' token and guildXML.
        ''' </summary>
        Public Function UpdateGuild(ByVal token As String, ByVal guildXML As String) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.UpdateGuild
            ' Blocking form. guildXML is sent under the same binding limits as AddGuild.
            Return MyBase.Channel.UpdateGuild(token, guildXML)
        End Function
        
        ''' <summary>
        ''' Starts UpdateGuild without blocking. token then guildXML go to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginUpdateGuild(ByVal token As String, ByVal guildXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginUpdateGuild
            Return MyBase.Channel.BeginUpdateGuild(token, guildXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginUpdateGuild. OnEndUpdateGuild is its Async-path caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndUpdateGuild(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndUpdateGuild
            Return MyBase.Channel.EndUpdateGuild(result)
        End Function
        
        ''' <summary>
        ''' Begin step for UpdateGuildAsync, reading two String slots.
        ''' </summary>
        Private Function OnBeginUpdateGuild(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim guildXML As String
            token = CType(inValues(0),String)
            ' guildXML is a String slot and is not parsed here.
            guildXML = CType(inValues(1),String)
            Return Me.BeginUpdateGuild(token, guildXML, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndUpdateGuild reply as element 0.
        ''' </summary>
        Private Function OnEndUpdateGuild(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndUpdateGuild(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for UpdateGuildAsync, skipped without a handler.
        ''' </summary>
        Private Sub OnUpdateGuildCompleted(ByVal state As Object)
            If (Not (Me.UpdateGuildCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                RaiseEvent UpdateGuildCompleted(Me, New UpdateGuildCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub UpdateGuildAsync(ByVal token As String, ByVal guildXML As String)
            Me.UpdateGuildAsync(token, guildXML, Nothing)
        End Sub
        
        Public Sub UpdateGuildAsync(ByVal token As String, ByVal guildXML As String, ByVal userState As Object)
            ' The first call creates the UpdateGuild triple.
            If (Me.onBeginUpdateGuildDelegate Is Nothing) Then
                Me.onBeginUpdateGuildDelegate = AddressOf Me.OnBeginUpdateGuild
            End If
            If (Me.onEndUpdateGuildDelegate Is Nothing) Then
                Me.onEndUpdateGuildDelegate = AddressOf Me.OnEndUpdateGuild
            End If
            If (Me.onUpdateGuildCompletedDelegate Is Nothing) Then
                Me.onUpdateGuildCompletedDelegate = AddressOf Me.OnUpdateGuildCompleted
            End If
            ' Token in slot 0, guildXML in slot 1, matching OnBeginUpdateGuild.
            MyBase.InvokeAsync(Me.onBeginUpdateGuildDelegate, New Object() {token, guildXML}, Me.onEndUpdateGuildDelegate, Me.onUpdateGuildCompletedDelegate, userState)
        End Sub
        
        Public Function DeleteGuild(ByVal token As String, ByVal guildID As Integer) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.DeleteGuild
            ' Blocking form. guildID is forwarded unchecked.
            Return MyBase.Channel.DeleteGuild(token, guildID)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of DeleteGuild. token and guildID go to the channel in contract
        ''' order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDeleteGuild(ByVal token As String, ByVal guildID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.BeginDeleteGuild
            Return MyBase.Channel.BeginDeleteGuild(token, guildID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes BeginDeleteGuild. OnEndDeleteGuild calls it on the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDeleteGuild(ByVal result As System.IAsyncResult) As String Implements TyranntOnlineFClient.TyranntOnlineCharacterService.ITyranntCharacterService.EndDeleteGuild
            Return MyBase.Channel.EndDeleteGuild(result)
        End Function
        
        ''' <summary>
        ''' Begin step for DeleteGuildAsync, reading token and guildID.
        ''' </summary>
        Private Function OnBeginDeleteGuild(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim token As String
            Dim guildID As Integer
            token = CType(inValues(0),String)
            ' guildID is read from slot 1; Nothing becomes 0.
            guildID = CType(inValues(1),Integer)
            Return Me.BeginDeleteGuild(token, guildID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the EndDeleteGuild reply as element 0 of a fresh array.
        ''' </summary>
        Private Function OnEndDeleteGuild(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String
            retVal = Me.EndDeleteGuild(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step for DeleteGuildAsync. It builds args and raises the event only when a
        ''' handler exists.
        ''' </summary>
        Private Sub OnDeleteGuildCompleted(ByVal state As Object)
            If (Not (Me.DeleteGuildCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of ITyranntCharacterService).InvokeAsyncCompletedEventArgs)
                ' Raised on the context captured by DeleteGuildAsync. Without a subscriber, any
                ' e.Error from the delete is never seen.
                RaiseEvent DeleteGuildCompleted(Me, New DeleteGuildCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand with userState Nothing.
        ''' </summary>
        Public Sub DeleteGuildAsync(ByVal token As String, ByVal guildID As Integer)
            Me.DeleteGuildAsync(token, guildID, Nothing)
        End Sub
        
        Public Sub DeleteGuildAsync(ByVal token As String, ByVal guildID As Integer, ByVal userState As Object)
            ' The first call creates the DeleteGuild triple, the last of the lazily built delegate
            ' sets.
            If (Me.onBeginDeleteGuildDelegate Is Nothing) Then
                Me.onBeginDeleteGuildDelegate = AddressOf Me.OnBeginDeleteGuild
            End If
            If (Me.onEndDeleteGuildDelegate Is Nothing) Then
                Me.onEndDeleteGuildDelegate = AddressOf Me.OnEndDeleteGuild
            End If
            If (Me.onDeleteGuildCompletedDelegate Is Nothing) Then
                Me.onDeleteGuildCompletedDelegate = AddressOf Me.OnDeleteGuildCompleted
            End If
            ' Packs token and guildID, which OnBeginDeleteGuild reads as slots 0 and 1.
            MyBase.InvokeAsync(Me.onBeginDeleteGuildDelegate, New Object() {token, guildID}, Me.onEndDeleteGuildDelegate, Me.onDeleteGuildCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
