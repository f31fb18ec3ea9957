' Stand-in for the game's server: the character service. Races, items, classes and guilds are
' kept as the engine's own classes and travel in their ToXElement/LoadXML form.
Namespace TyranntServer

    <ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
    Public Class CharacterService
        Implements ITyranntCharacterService

#Region "Characters"
        ''' <summary>
        ''' The caller's character with this id, or Nothing; error holds the reply for Nothing.
        ''' </summary>
        Private Function OwnCharacter(ByVal token As String, ByVal characterID As Integer, ByRef [error] As String) As PlayerCharacter
            [error] = CheckToken(token, False)
            If [error] <> "" Then Return Nothing
            Dim user As UserAccount = UserOf(token)
            Dim found As PlayerCharacter = Characters.Find(Function(c) c.ID = characterID And c.UserID = user.ID)
            If found Is Nothing Then [error] = Failed("no such character")
            Return found
        End Function

        Public Function GetCharacters(ByVal token As String) As String Implements ITyranntCharacterService.GetCharacters
            SyncLock Lock
                Dim check As String = CheckToken(token, False)
                If check <> "" Then Return check
                Dim userID As Integer = UserOf(token).ID
                Return <characters><%= From c In Characters Where c.UserID = userID
                                       Select <character id=<%= c.ID %>>
                                                  <name><%= c.Name %></name>
                                                  <race><%= Races.Where(Function(r) r.RaceID = c.RaceID).Select(Function(r) r.Name).FirstOrDefault %></race>
                                                  <class><%= Classes.Where(Function(k) k.ID = c.ClassID).Select(Function(k) k.Name).FirstOrDefault %></class>
                                              </character> %></characters>.ToString
            End SyncLock
        End Function

        Public Function NewCharacter(ByVal token As String, ByVal name As String) As String Implements ITyranntCharacterService.NewCharacter
            SyncLock Lock
                Dim check As String = CheckToken(token, False)
                If check <> "" Then Return check
                If String.IsNullOrEmpty(name) Then Return Failed("no name")
                If Characters.Exists(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase)) Then Return "[#]charexist"
                Dim character As New PlayerCharacter With {.ID = NextID(), .UserID = UserOf(token).ID, .Name = name}
                Characters.Add(character)
                Return character.ToXElement.ToString
            End SyncLock
        End Function

        Public Function DeleteCharacter(ByVal token As String, ByVal characterID As Integer) As String Implements ITyranntCharacterService.DeleteCharacter
            SyncLock Lock
                Dim check As String = ""
                Dim character As PlayerCharacter = OwnCharacter(token, characterID, check)
                If character Is Nothing Then Return check
                Characters.Remove(character)
                Return ""
            End SyncLock
        End Function

        Public Function SelectRace(ByVal token As String, ByVal characterID As Integer, ByVal raceID As Integer, ByVal isMale As Boolean, ByVal imageName As String) As String Implements ITyranntCharacterService.SelectRace
            SyncLock Lock
                Dim check As String = ""
                Dim character As PlayerCharacter = OwnCharacter(token, characterID, check)
                If character Is Nothing Then Return check
                If Not Races.Exists(Function(r) r.RaceID = raceID) Then Return Failed("no such race")
                character.RaceID = raceID
                character.IsMale = isMale
                character.RacePortraitName = imageName
                Return character.ToXElement.ToString
            End SyncLock
        End Function

        ''' <summary>
        ''' The character joins the guild and takes the guild's initial class.
        ''' </summary>
        Public Function SelectGuild(ByVal token As String, ByVal characterID As Integer, ByVal guildID As Integer) As String Implements ITyranntCharacterService.SelectGuild
            SyncLock Lock
                Dim check As String = ""
                Dim character As PlayerCharacter = OwnCharacter(token, characterID, check)
                If character Is Nothing Then Return check
                Dim guild As CharacterGuild = Guilds.Find(Function(g) g.ID = guildID)
                If guild Is Nothing Then Return Failed("no such guild")
                character.GuildID = guild.ID
                character.ClassID = guild.InitialClassID
                Return character.ToXElement.ToString
            End SyncLock
        End Function

        ''' <summary>
        ''' Strength, dexterity and intelligence are 3d6 each plus the race's modifier (at least 1);
        ''' hit points 1d10 and spell points 1d6.
        ''' </summary>
        Public Function GenerateStats(ByVal token As String, ByVal characterID As Integer) As String Implements ITyranntCharacterService.GenerateStats
            SyncLock Lock
                Dim check As String = ""
                Dim character As PlayerCharacter = OwnCharacter(token, characterID, check)
                If character Is Nothing Then Return check
                Dim race As CharacterRace = If(Races.Find(Function(r) r.RaceID = character.RaceID), New CharacterRace)
                character.Strength = Math.Max(1, Roll("3d6") + race.StrengthModifier)
                character.Dexterity = Math.Max(1, Roll("3d6") + race.DexterityModifier)
                character.Intelligence = Math.Max(1, Roll("3d6") + race.IntelligenceModifier)
                character.HitPoints = Roll("1d10")
                character.SpellPoints = Roll("1d6")
                Return character.ToXElement.ToString
            End SyncLock
        End Function

        Private Shared Function Roll(ByVal dice As String) As Integer
            Dim d As New diceRoll
            d.FromString = dice
            Return d.Roll()
        End Function

        Public Function GetCharacterSkills(ByVal token As String, ByVal characterID As Integer) As String Implements ITyranntCharacterService.GetCharacterSkills
            SyncLock Lock
                Dim check As String = ""
                Dim character As PlayerCharacter = OwnCharacter(token, characterID, check)
                If character Is Nothing Then Return check
                Dim ids As IEnumerable(Of Integer) = ClassOf(character).Skills.Cast(Of Integer)()
                Return <skills><%= From s In Skills Where ids.Contains(s.ID) Select SkillElement(s) %></skills>.ToString
            End SyncLock
        End Function

        Public Function GetCharacterItems(ByVal token As String, ByVal characterID As Integer) As String Implements ITyranntCharacterService.GetCharacterItems
            SyncLock Lock
                Dim check As String = ""
                Dim character As PlayerCharacter = OwnCharacter(token, characterID, check)
                If character Is Nothing Then Return check
                Dim ids As IEnumerable(Of Integer) = ClassOf(character).Items.Cast(Of Integer)()
                Return <items><%= From i In Items Where ids.Contains(i.ID)
                                  Select <item id=<%= i.ID %>><name><%= i.Name %></name><icon><%= i.IconImageName %></icon></item> %></items>.ToString
            End SyncLock
        End Function

        Private Function ClassOf(ByVal character As PlayerCharacter) As CharacterClass
            Return If(Classes.Find(Function(k) k.ID = character.ClassID), New CharacterClass)
        End Function
#End Region

#Region "Races"
        Public Function GetRaces(ByVal token As String) As String Implements ITyranntCharacterService.GetRaces
            SyncLock Lock
                Dim check As String = CheckToken(token, False)
                If check <> "" Then Return check
                Return <races><%= From r In Races Select <race id=<%= r.RaceID %>><name><%= r.Name %></name></race> %></races>.ToString
            End SyncLock
        End Function

        Public Function GetRace(ByVal token As String, ByVal raceID As Integer) As String Implements ITyranntCharacterService.GetRace
            Return GetOne(token, Races, Function(r) r.RaceID = raceID, "race")
        End Function

        Public Function AddRace(ByVal token As String, ByVal raceXML As String) As String Implements ITyranntCharacterService.AddRace
            Return Store(token, raceXML, True, Races, "race", Function(r) r.RaceID, Sub(r, id) r.RaceID = id)
        End Function

        Public Function UpdateRace(ByVal token As String, ByVal raceXML As String) As String Implements ITyranntCharacterService.UpdateRace
            Return Store(token, raceXML, False, Races, "race", Function(r) r.RaceID, Sub(r, id) r.RaceID = id)
        End Function

        Public Function DeleteRace(ByVal token As String, ByVal raceID As Integer) As String Implements ITyranntCharacterService.DeleteRace
            Return Delete(token, Races, Function(r) r.RaceID = raceID, "race")
        End Function
#End Region

#Region "Skills"
        Private Shared Function SkillElement(ByVal skill As CharacterSkill) As XElement
            Return <skill id=<%= skill.ID %>><name><%= skill.Name %></name><desc><%= skill.Description %></desc></skill>
        End Function

        Public Function GetSkills(ByVal token As String) As String Implements ITyranntCharacterService.GetSkills
            SyncLock Lock
                Dim check As String = CheckToken(token, False)
                If check <> "" Then Return check
                Return <skills><%= From s In Skills Select SkillElement(s) %></skills>.ToString
            End SyncLock
        End Function

        Public Function AddSkill(ByVal token As String, ByVal name As String, ByVal description As String) As String Implements ITyranntCharacterService.AddSkill
            Return StoreSkill(token, New CharacterSkill With {.ID = -1, .Name = name, .Description = description})
        End Function

        Public Function UpdateSkill(ByVal token As String, ByVal skillID As Integer, ByVal name As String, ByVal description As String) As String Implements ITyranntCharacterService.UpdateSkill
            Return StoreSkill(token, New CharacterSkill With {.ID = skillID, .Name = name, .Description = description})
        End Function

        Private Function StoreSkill(ByVal token As String, ByVal skill As CharacterSkill) As String
            SyncLock Lock
                Dim check As String = CheckToken(token, True)
                If check <> "" Then Return check
                If Not skill.IsValid Then Return Failed("skill incomplete")
                If Skills.Exists(Function(s) s.Name = skill.Name And s.ID <> skill.ID) Then Return Failed("skill name exists")
                If skill.ID = -1 Then
                    skill.ID = NextID()
                ElseIf Skills.RemoveAll(Function(s) s.ID = skill.ID) = 0 Then
                    Return Failed("no such skill")
                End If
                Skills.Add(skill)
                Return ""
            End SyncLock
        End Function

        Public Function DeleteSkill(ByVal token As String, ByVal skillID As Integer) As String Implements ITyranntCharacterService.DeleteSkill
            Return Delete(token, Skills, Function(s) s.ID = skillID, "skill")
        End Function
#End Region

#Region "Items"
        Public Function GetItems(ByVal token As String) As String Implements ITyranntCharacterService.GetItems
            SyncLock Lock
                Dim check As String = CheckToken(token, False)
                If check <> "" Then Return check
                Return <items><%= From i In Items Select i.ToXElement %></items>.ToString
            End SyncLock
        End Function

        Public Function GetItem(ByVal token As String, ByVal itemID As Integer) As String Implements ITyranntCharacterService.GetItem
            Return GetOne(token, Items, Function(i) i.ID = itemID, "item")
        End Function

        Public Function GetItemTypes(ByVal token As String) As String Implements ITyranntCharacterService.GetItemTypes
            SyncLock Lock
                Dim check As String = CheckToken(token, False)
                If check <> "" Then Return check
            End SyncLock
            Dim types() As String = Configuration.ConfigurationManager.AppSettings("itemTypes").Split(";"c)
            Return <itemTypes><%= From n In Enumerable.Range(0, types.Length) Select <itemType id=<%= n + 1 %>><name><%= types(n) %></name></itemType> %></itemTypes>.ToString
        End Function

        Public Function AddItem(ByVal token As String, ByVal itemXML As String) As String Implements ITyranntCharacterService.AddItem
            Return Store(token, itemXML, True, Items, "item", Function(i) i.ID, Sub(i, id) i.ID = id)
        End Function

        Public Function UpdateItem(ByVal token As String, ByVal itemXML As String) As String Implements ITyranntCharacterService.UpdateItem
            Return Store(token, itemXML, False, Items, "item", Function(i) i.ID, Sub(i, id) i.ID = id)
        End Function

        Public Function DeleteItem(ByVal token As String, ByVal itemID As Integer) As String Implements ITyranntCharacterService.DeleteItem
            Return Delete(token, Items, Function(i) i.ID = itemID, "item")
        End Function
#End Region

#Region "Classes"
        Public Function GetClasses(ByVal token As String) As String Implements ITyranntCharacterService.GetClasses
            SyncLock Lock
                Dim check As String = CheckToken(token, False)
                If check <> "" Then Return check
                Return <classes><%= From k In Classes Select k.ToXElement %></classes>.ToString
            End SyncLock
        End Function

        Public Function GetClass(ByVal token As String, ByVal classID As Integer) As String Implements ITyranntCharacterService.GetClass
            Return GetOne(token, Classes, Function(k) k.ID = classID, "class")
        End Function

        Public Function AddClass(ByVal token As String, ByVal classXML As String) As String Implements ITyranntCharacterService.AddClass
            Return Store(token, classXML, True, Classes, "class", Function(k) k.ID, Sub(k, id) k.ID = id)
        End Function

        Public Function UpdateClass(ByVal token As String, ByVal classXML As String) As String Implements ITyranntCharacterService.UpdateClass
            Return Store(token, classXML, False, Classes, "class", Function(k) k.ID, Sub(k, id) k.ID = id)
        End Function

        Public Function DeleteClass(ByVal token As String, ByVal classID As Integer) As String Implements ITyranntCharacterService.DeleteClass
            Return Delete(token, Classes, Function(k) k.ID = classID, "class")
        End Function
#End Region

#Region "Guilds"
        Public Function GetGuilds(ByVal token As String) As String Implements ITyranntCharacterService.GetGuilds
            SyncLock Lock
                Dim check As String = CheckToken(token, False)
                If check <> "" Then Return check
                Return <guilds><%= From g In Guilds Select g.ToXElement %></guilds>.ToString
            End SyncLock
        End Function

        Public Function GetGuild(ByVal token As String, ByVal guildID As Integer) As String Implements ITyranntCharacterService.GetGuild
            Return GetOne(token, Guilds, Function(g) g.ID = guildID, "guild")
        End Function

        Public Function AddGuild(ByVal token As String, ByVal guildXML As String) As String Implements ITyranntCharacterService.AddGuild
            Return Store(token, guildXML, True, Guilds, "guild", Function(g) g.ID, Sub(g, id) g.ID = id, AddressOf GuildClassCheck)
        End Function

        Public Function UpdateGuild(ByVal token As String, ByVal guildXML As String) As String Implements ITyranntCharacterService.UpdateGuild
            Return Store(token, guildXML, False, Guilds, "guild", Function(g) g.ID, Sub(g, id) g.ID = id, AddressOf GuildClassCheck)
        End Function

        Public Function DeleteGuild(ByVal token As String, ByVal guildID As Integer) As String Implements ITyranntCharacterService.DeleteGuild
            Return Delete(token, Guilds, Function(g) g.ID = guildID, "guild")
        End Function
#End Region

        Private Shared Function GuildClassCheck(ByVal guild As CharacterGuild) As String
            If Not Classes.Exists(Function(k) k.ID = guild.InitialClassID) Then Return Failed("no such class")
            Return ""
        End Function

        ''' <summary>
        ''' The race, item, class or guild that match finds, in its engine class's ToXElement form.
        ''' </summary>
        Private Shared Function GetOne(Of T)(ByVal token As String, ByVal list As List(Of T), ByVal match As Predicate(Of T), ByVal what As String) As String
            SyncLock Lock
                Dim check As String = CheckToken(token, False)
                If check <> "" Then Return check
                Dim found As Object = list.Find(match)
                If found Is Nothing Then Return Failed("no such " & what)
                Return found.ToXElement.ToString
            End SyncLock
        End Function

        ''' <summary>
        ''' Adds (isNew, with a new id) or replaces the race, item, class or guild that xml holds in
        ''' its engine class's LoadXML form; its name must be free and the engine's IsValid hold.
        ''' </summary>
        Private Shared Function Store(Of T As New)(ByVal token As String, ByVal xml As String, ByVal isNew As Boolean, ByVal list As List(Of T), ByVal what As String,
                                                  ByVal idOf As Func(Of T, Integer), ByVal setID As Action(Of T, Integer), Optional ByVal check As Func(Of T, String) = Nothing) As String
            SyncLock Lock
                Dim result As String = CheckToken(token, True)
                If result <> "" Then Return result
                If Not IsXml(xml) Then Return Failed("bad " & what & " XML")
                Dim element As New T
                CObj(element).LoadXML(xml)
                If Not CObj(element).IsValid Then Return Failed(what & " incomplete")
                If check IsNot Nothing Then result = check(element)
                If result <> "" Then Return result
                If list.Exists(Function(e) CObj(e).Name = CObj(element).Name And (isNew Or idOf(e) <> idOf(element))) Then Return Failed(what & " name exists")
                If isNew Then
                    setID(element, NextID())
                ElseIf list.RemoveAll(Function(e) idOf(e) = idOf(element)) = 0 Then
                    Return Failed("no such " & what)
                End If
                list.Add(element)
                Return ""
            End SyncLock
        End Function

        Private Shared Function Delete(Of T)(ByVal token As String, ByVal list As List(Of T), ByVal match As Predicate(Of T), ByVal what As String) As String
            SyncLock Lock
                Dim check As String = CheckToken(token, True)
                If check <> "" Then Return check
                If list.RemoveAll(match) = 0 Then Return Failed("no such " & what)
                Return ""
            End SyncLock
        End Function

        ''' <summary>
        ''' The engine's LoadXML shows a message box on text that is not XML; that text is refused
        ''' here first.
        ''' </summary>
        Private Shared Function IsXml(ByVal text As String) As Boolean
            Try
                XElement.Parse(text)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

End Namespace
