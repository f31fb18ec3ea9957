Imports TyranntOnlineFClient

Public Class WizardTests
    ''' <summary>
    ''' A race, a skill, an item, a class with both and a guild with that class, made by the admin
    ''' through the stand-in's own operations; all named after tag.
    ''' </summary>
    Friend Shared Sub SeedWorld(ByVal tag As String)
        ' Every seeded record is made with the admin's token.
        Dim admin As String = Server.AdminToken()
        Using c = Server.Characters
            Dim race As CharacterRace = XmlRoundTripTests.NewRace()
            race.Name = tag & "Race"
            race.Description = tag & " race"
            ' Each Add operation returns an empty string on success, so any other reply fails the
            ' test with the server's message.
            Assert.Equal("", c.AddRace(admin, race.ToXElement.ToString))
            Assert.Equal("", c.AddSkill(admin, tag & "Skill", "A skill"))
            ' Records are made in dependency order: the item needs the skill's id, the class needs
            ' the skill's and item's ids, and the guild needs the class's id. Each id is looked up
            ' by its tagged name after the Add.
            Dim skillID As Integer = Server.IdOf(c.GetSkills(admin), tag & "Skill")
            Dim item As New InventoryItem With {.Name = tag & "Item", .Description = "An item", .ItemTypeID = 1, .IconImageName = "icon.png",
                                                .DescriptiveImageName = "item.png", .RequiredSkillID = skillID}
            Assert.Equal("", c.AddItem(admin, item.ToXElement.ToString))
            Dim k As New CharacterClass With {.Name = tag & "Class", .Description = "A class"}
            k.Skills.Add(skillID)
            k.Items.Add(Server.IdOf(c.GetItems(admin), tag & "Item"))
            Assert.Equal("", c.AddClass(admin, k.ToXElement.ToString))
            Dim guild As New CharacterGuild With {.Name = tag & "Guild", .Description = "A guild",
                                                  .InitialClassID = Server.IdOf(c.GetClasses(admin), tag & "Class")}
            Assert.Equal("", c.AddGuild(admin, guild.ToXElement.ToString))
        End Using
    End Sub

    <Fact>
    Public Sub APlayerMakesACharacterFromStartToFinish()
        ' The tag keeps seeded names apart from those of other tests and earlier runs on the same
        ' server.
        Dim tag As String = Ui.Unique("W")
        SeedWorld(tag)
        Dim token As String = Server.Register(Ui.Unique("wiz")).TokenString
        Dim ncf As New NewCharacterForm With {.Token = token}
        ' These forms are opened by clicks during Run, so the steps find them and keep them here
        ' for the later steps.
        Dim race As selectRaceForm = Nothing, guild As selectGuildForm = Nothing, finish As FinishCharacterForm = Nothing
        ' The inventory slot's image from before the roll is kept, so the last step can check that
        ' rolling replaced it.
        Dim placeholderIcon As Object = Nothing
        Dim steps = Ui.Run(Sub() ncf.ShowDialog(),
            Function()
                ncf.newCharactersNameTextBox.Text = tag & "Hero"
                Return Ui.Click(ncf.newCharacterStartButton)
            End Function,
            Function()
                race = Ui.Find(Of selectRaceForm)()
                ' The step waits until the race form is open and its list has loaded the seeded
                ' race.
                If race Is Nothing OrElse Not race.raceComboBox.Items.Contains(tag & "Race") Then Return False
                race.raceComboBox.SelectedItem = tag & "Race"
                Return True
            End Function,
            Function()
                ' The description appears only after the selection has been handled, and it gates
                ' the choice of sex and portrait.
                If Not race.raceDescriptionTextBox.Text.StartsWith(tag & " race") Then Return False
                race.maleRadioButton.Checked = True
                Return Ui.Click(race.racePortrait2PictureBox)
            End Function,
            Function()
                ' Next is enabled only once a sex and a portrait are both chosen.
                If Not race.nextButton.Enabled Then Return False
                ' A change of sex drops the portrait picked for the other one.
                race.femaleRadioButton.Checked = True
                Assert.False(race.nextButton.Enabled)
                Return Ui.Click(race.racePortrait2PictureBox)
            End Function,
            Function() race.nextButton.Enabled AndAlso Ui.Click(race.nextButton),
            Function()
                guild = Ui.Find(Of selectGuildForm)()
                ' The step waits for the guild form and for the seeded guild in its list.
                If guild Is Nothing OrElse Not guild.guildNameComboBox.Items.Contains(tag & "Guild") Then Return False
                guild.guildNameComboBox.SelectedItem = tag & "Guild"
                Return True
            End Function,
            Function() guild.classNameTextBox.Text = tag & "Class" AndAlso guild.nextButton.Enabled AndAlso Ui.Click(guild.nextButton),
            Function()
                finish = Ui.Find(Of FinishCharacterForm)()
                ' The finish form is ready once the class's skill is listed and the guild is
                ' filled in.
                If finish Is Nothing OrElse Not finish.skillsListBox.Items.Contains(tag & "Skill") OrElse finish.guildTextBox.Text = "" Then Return False
                placeholderIcon = finish.inv2PictureBox.Image
                Return Ui.Click(finish.rollButton)
            End Function,
            Function()
                ' Rolling fills the stats and enables Finish; the step waits for both.
                If finish.strTextBox.Text = "" OrElse Not finish.finishButton.Enabled Then Return False
                Assert.InRange(CInt(finish.strTextBox.Text), 1, 20)
                Assert.Equal(tag & "Race", finish.raceTextBox.Text)
                Assert.Equal(tag & "Class", finish.classTextBox.Text)
                Assert.NotNull(finish.racePortraitPictureBox.Image)
                Assert.NotSame(placeholderIcon, finish.inv1PictureBox.Image)
                Return Ui.Click(finish.finishButton)
            End Function)
        ' Nine steps were listed, so nine done means the wizard went through every one before the
        ' time limit.
        Assert.Equal(9, steps)
        ' Single requires that the new player owns exactly one character, the one the wizard made.
        Dim row As XElement = XElement.Parse(Server.Characters.GetCharacters(token)).<character>.Single
        Assert.Equal(tag & "Hero", row.<name>.Value)
        Assert.Equal(tag & "Race", row.<race>.Value)
        Assert.Equal(tag & "Class", row.<class>.Value)
    End Sub

    <Fact>
    Public Sub ATakenNameIsRefusedAndCancelDeletesTheHalfMadeCharacter()
        Dim token As String = Server.Register(Ui.Unique("wiz")).TokenString
        Dim taken As String = Ui.Unique("Taken")
        ' Another player owns the name, so this player's request for it has to be refused.
        Server.Characters.NewCharacter(Server.Register(Ui.Unique("other")).TokenString, taken)
        Dim ncf As New NewCharacterForm With {.Token = token}
        Dim race As selectRaceForm = Nothing
        Dim steps = Ui.Run(Sub() ncf.ShowDialog(),
            Function()
                ncf.newCharactersNameTextBox.Text = taken
                Return Ui.Click(ncf.newCharacterStartButton)
            End Function,
            Function() ncf.Text = "Character Name Exits",
            Function()
                ncf.newCharactersNameTextBox.Text = Ui.Unique("Hero")
                Return Ui.Click(ncf.newCharacterStartButton)
            End Function,
            Function()
                race = Ui.Find(Of selectRaceForm)()
                Return race IsNot Nothing AndAlso Ui.Click(race.canceledButton)
            End Function)
        Assert.Equal(4, steps)
        ' Cancelling in the race form must leave the player with no characters, not even the one
        ' made when the second name was accepted.
        Assert.Empty(XElement.Parse(Server.Characters.GetCharacters(token)).<character>)
    End Sub

    <Fact>
    Public Sub TheWizardReportsAServerItCannotReachAndRollCanBeTriedAgain()
        Dim tag As String = Ui.Unique("W")
        SeedWorld(tag)
        Dim token As String = Server.Register(Ui.Unique("wiz")).TokenString
        Dim characterXML As String
        Using c = Server.Characters
            ' The character is built straight through the service up to its guild, and the
            ' SelectGuild reply becomes the finish form's input.
            Dim id As Integer = CInt(XElement.Parse(c.NewCharacter(token, tag & "Hero")).@id)
            c.SelectRace(token, id, Server.IdOf(c.GetRaces(token), tag & "Race"), True, "portrait1.png")
            characterXML = c.SelectGuild(token, id, Server.IdOf(c.GetGuilds(token), tag & "Guild"))
        End Using
        Dim ncf As New NewCharacterForm With {.Token = token}
        ' Connecting after seeding leaves the direct calls above on the working server while the
        ' form's own proxies point at a dead port.
        Ui.Connect(ncf, False)
        Assert.Equal(3, Ui.Run(Sub() ncf.ShowDialog(),
            Function()
                ncf.newCharactersNameTextBox.Text = tag & "Other"
                Return Ui.Click(ncf.newCharacterStartButton)
            End Function,
            Function() Ui.Answer("New Character Failed", "OK"),
            Function() Ui.Close(ncf)))
        Dim finish As New FinishCharacterForm
        Ui.Connect(finish, False)
        finish.Init(token, characterXML)
        ' Loading shows five failure boxes. AnswerAll drops each title once it has been answered,
        ' so the step succeeds in any order of the boxes.
        Dim loads As New List(Of String) From {"Get Race Failed", "Get Guild Failed", "Get Class Failed", "Get Skills Failed", "Get Items Failed"}
        ' A re-enabled Roll button after the failed roll shows that the roll can be tried again.
        Assert.Equal(4, Ui.Run(Sub() finish.ShowDialog(),
            Function() Ui.AnswerAll(loads),
            Function() Ui.Click(finish.rollButton),
            Function() Ui.Answer("Generate Stats Failed", "OK"),
            Function() finish.rollButton.Enabled AndAlso Ui.Close(finish)))
    End Sub
End Class
