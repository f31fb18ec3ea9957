Imports System.IO

Public Class DiceTests
    <Fact>
    Public Sub ReadsWritesRangesAndRollsAnExpression()
        Dim dice As New diceRoll
        ' For "2d6+3" the lowest roll is 2×1+3=5 and the highest is 2×6+3=15, which gives the
        ' range text and the bounds checked on 200 rolls.
        dice.FromString = "2d6+3"
        Assert.Equal("2d6+3", dice.ToString)
        Assert.Equal("From  5 to  15", dice.Range)
        For i As Integer = 1 To 200
            Dim r As Integer = dice.Roll()
            Assert.InRange(r, 5, 15)
        Next
    End Sub

    <Fact>
    Public Sub DiceWithoutASignDropTheOldModifier()
        Dim dice As New diceRoll
        dice.FromString = "1d6+1"
        ' A string with no sign resets the modifier, so the 1 from "1d6+1" is gone.
        dice.FromString = "2d4"
        Assert.Equal("2d4", dice.ToString)
    End Sub

    <Fact>
    Public Sub NegativeModifierAndPlainNumberAndDiceRules()
        Dim dice As New diceRoll
        dice.FromString = "1d8-1"
        Assert.Equal("1d8-1", dice.ToString)
        ' A plain number gives zero dice and prints as the number alone.
        dice.FromString = "4"
        Assert.Equal(0, dice.NumberOfDice)
        Assert.Equal("4", dice.ToString)
        ' One side becomes two; sides without dice give one die; no sides clears the dice.
        dice.NumberOfSidesPerDice = 1
        Assert.Equal(2, dice.NumberOfSidesPerDice)
        Assert.Equal(1, dice.NumberOfDice)
        ' Sides set to 0 leave no dice.
        dice.NumberOfSidesPerDice = 0
        Assert.Equal(0, dice.NumberOfDice)
    End Sub
End Class

Public Class ToolsTests
    <Fact>
    Public Sub EncryptPasswordIsTheSha1HexOfThePassword()
        ' The expected value is the SHA-1 of "abc" in lowercase hex.
        Assert.Equal("a9d6c8324dd7c13bf798e82164c14c0bfe27f39f", tools.EncryptPassword("abc"))
    End Sub

    <Fact>
    Public Sub FieldCountsFromOneAndGivesEmptyPastTheEnd()
        ' Field 2 of "a,b,c" is "b"; "a,b,c" has three fields, so field 4 gives "".
        Assert.Equal("b", tools.Field("a,b,c", ","c, 2))
        Assert.Equal("", tools.Field("a,b,c", ","c, 4))
    End Sub

    <Fact>
    Public Sub GetFileHashIsTheBase64Md5OfTheFile()
        Dim file As String = Path.GetTempFileName()
        System.IO.File.WriteAllText(file, "abc")
        ' The expected value is the MD5 of the three bytes "abc", encoded in Base64.
        Assert.Equal("kAFQmDzST7DWlj99KOF/cg==", tools.GetFileHash(file))
        System.IO.File.Delete(file)
    End Sub
End Class

Public Class XmlRoundTripTests
    Friend Shared Function NewRace() As CharacterRace
        ' The three image names are set so that the race passes IsValid.
        Dim race As New CharacterRace With {.RaceID = 7, .Name = "Elf", .Description = "Tall", .StrengthModifier = -1, .DexterityModifier = 2, .IntelligenceModifier = 1,
                                            .UnknownSexImage = "csd.png", .MaleImage = "race.png", .FemaleImage = "race.png"}
        ' Male portraits run from portrait1 to portrait6, and female portraits run in reverse, so
        ' index 0 gets portrait6 and index 5 gets portrait1.
        For i As Integer = 0 To 5
            race.MalePortrait(i) = "portrait" & (i + 1) & ".png"
            race.FemalePortrait(i) = "portrait" & (6 - i) & ".png"
        Next
        Return race
    End Function

    <Fact>
    Public Sub RaceRoundTripsAndNeedsEveryImage()
        Dim copy As New CharacterRace
        ' NewRace builds a new race on each call, so both sides of the comparison come from the
        ' same values.
        copy.LoadXML(NewRace.ToXElement.ToString)
        Assert.Equal(NewRace.ToXElement.ToString, copy.ToXElement.ToString)
        Assert.True(copy.IsValid)
        ' One empty portrait out of twelve is enough to make the race invalid.
        copy.FemalePortrait(5) = ""
        Assert.False(copy.IsValid)
    End Sub

    <Fact>
    Public Sub ItemRoundTripsWithItsDiceAndNeedsTypeAndSkill()
        Dim item As New InventoryItem With {.ID = 3, .Name = "Sword", .Description = "Sharp", .ItemTypeID = 1, .IconImageName = "icon.png",
                                            .DescriptiveImageName = "item.png", .RequiredSkillID = 2, .DefenceValue = 1, .KeyNumber = 4, .ChargesItemID = 5, .NumberOfCharges = 6}
        item.DamageDice.FromString = "1d8+1"
        item.HealDice.FromString = "2"
        Dim copy As New InventoryItem
        copy.LoadXML(item.ToXElement.ToString)
        Assert.Equal(item.ToXElement.ToString, copy.ToXElement.ToString)
        Assert.Equal("1d8+1", copy.DamageDice.ToString)
        Assert.True(copy.IsValid)
        ' A required skill id of -1 makes the item invalid, even though it round-trips.
        copy.RequiredSkillID = -1
        Assert.False(copy.IsValid)
    End Sub

    <Fact>
    Public Sub ClassRoundTripsAndNeedsASkillAndAnItem()
        Dim k As New CharacterClass With {.ID = 4, .Name = "Warrior", .Description = "Fights", .MinimumStrength = 12, .MinimumDexterity = 9, .MinimumIntelligence = 3}
        Assert.False(k.IsValid)
        k.Skills.Add(2)
        ' The skill is added twice, yet only one copy comes back after the round trip.
        k.Skills.Add(2)
        k.Items.Add(3)
        Dim copy As New CharacterClass
        copy.LoadXML(k.ToXElement.ToString)
        Assert.Equal(k.ToXElement.ToString, copy.ToXElement.ToString)
        Assert.Equal(1, copy.Skills.Count)
        Assert.True(copy.IsValid)
    End Sub

    <Fact>
    Public Sub GuildRoundTripsAndNeedsAnInitialClass()
        Dim guild As New CharacterGuild With {.ID = 5, .Name = "Fighters", .Description = "Guild"}
        ' The guild is invalid until an initial class id is set.
        Assert.False(guild.IsValid)
        guild.InitialClassID = 4
        Dim copy As New CharacterGuild
        copy.LoadXML(guild.ToXElement.ToString)
        Assert.Equal(guild.ToXElement.ToString, copy.ToXElement.ToString)
        Assert.True(copy.IsValid)
    End Sub

    <Fact>
    Public Sub CharacterRoundTrips()
        Dim c As New PlayerCharacter With {.ID = 9, .UserID = 2, .Name = "Bob", .Strength = 10, .Dexterity = 11, .Intelligence = 12, .HitPoints = 5,
                                           .SpellPoints = 3, .IsMale = True, .RaceID = 7, .RacePortraitName = "portrait1.png", .ClassID = 4, .GuildID = 5}
        Dim copy As New PlayerCharacter
        copy.LoadXML(c.ToXElement.ToString)
        Assert.Equal(c.ToXElement.ToString, copy.ToXElement.ToString)
    End Sub

    <Fact>
    Public Sub ABadRaceShowsTheFailureAndKeepsItsPortraits()
        Dim race As CharacterRace = NewRace()
        Dim xml As XElement = NewRace.ToXElement
        ' The name is changed and the first male portrait is removed, so loading fails after the
        ' name has been read.
        xml.<name>.Value = "Orc"
        xml...<male>.<pic>.First.Remove()
        Dim title As String = Ui.DismissDialog(Sub() race.LoadXML(xml.ToString))
        Assert.Equal("Failed to LoadXML", title)
        ' The name read before the failure stays, and the portrait keeps its earlier value from
        ' NewRace.
        Assert.Equal("Orc", race.Name)
        Assert.Equal("portrait1.png", race.MalePortrait(0))
    End Sub
End Class

Public Class SkillTests
    <Fact>
    Public Sub SkillNeedsANameAndADescription()
        Dim skill As New CharacterSkill With {.Name = "Swords"}
        ' A skill with a name but no description is not valid.
        Assert.False(skill.IsValid)
        skill.Description = "Fighting with swords"
        Assert.True(skill.IsValid)
    End Sub
End Class
