Imports TyranntOnlineFClient

Public Class AdminTests
    ''' <summary>
    ''' The form is logged in as the user named admin, the same name the users tab test later looks
    ''' up as the admin's own row.
    ''' </summary>
    Private Shared Function NewAdminForm() As adminForm
        ' The token comes first: a new form installs the context that a blocking call waits on.
        Dim token As String = Server.AdminToken()
        Return New adminForm With {.TokenString = token, .AdminUsername = "admin"}
    End Function

    ''' <summary>
    ''' Opens the Character Builder tab, which loads every list, at its page page.
    ''' </summary>
    Private Shared Function OpenBuilder(ByVal frm As adminForm, ByVal page As TabPage) As Boolean
        ' The main tab is switched first, so the builder page is already shown when its inner page
        ' is chosen.
        frm.mainTabControl.SelectedTab = frm.characterBuilderTabPage
        frm.charGenTabControl.SelectedTab = page
        ' It returns True in every case, so when it is used as a step it only sets the two tabs
        ' and never holds the sequence back.
        Return True
    End Function

    <Fact>
    Public Sub UsersTabChangesAnotherUsersGroupAndPasswordAndDeletesThem()
        ' A new user is registered before the form opens, so their row can be found by name in
        ' column 1 once the form has loaded its users.
        Dim name As String = Ui.Unique("user")
        Server.Register(name)
        Dim frm As adminForm = NewAdminForm()
        ' This is a function rather than a stored row, so each step looks the row up again in the
        ' list as it stands at that moment.
        Dim row = Function() Ui.Row(frm.usersListView, 1, name)
        ' This is filled in by the step that starts the delete and read by the next step, which
        ' builds the confirmation title from it.
        Dim userID As String = ""
        ' The context menu is shown and closed for the selected row, and then the group item's
        ' Available value is returned, which is the state the admin-row check depends on.
        Dim menuFor = Function(r As ListViewItem)
                          Ui.Select(r)
                          frm.usersContextMenuStrip.Show(frm.usersListView, Drawing.Point.Empty)
                          frm.usersContextMenuStrip.Close()
                          Return frm.UserGroupToolStripMenuItem.Available
                      End Function
        ' The steps run in this order: make the user an Admin, set them back to User, give a new
        ' password, log in with it and delete, confirm the delete, and check that the row is gone.
        Dim steps = Ui.Run(Sub() frm.ShowDialog(),
            Function()
                ' The function returns False while the new user's row is absent, so no assertion
                ' runs before the list holds it.
                If row() Is Nothing Then Return False
                ' The admin's own row hides the group item; another row shows it again.
                Assert.False(menuFor(Ui.Row(frm.usersListView, 1, "admin")))
                Assert.True(menuFor(row()))
                ' The next step reads column 3 as Admin before it clicks User, and the step after
                ' that needs User before it asks for a new password.
                Return Ui.Click(frm.AdministratorToolStripMenuItem)
            End Function,
            Function() row()?.SubItems(3).Text = "Admin" AndAlso Ui.Select(row()) AndAlso Ui.Click(frm.UserToolStripMenuItem),
            Function() row()?.SubItems(3).Text = "User" AndAlso Ui.Select(row()) AndAlso Ui.Click(frm.NewPasswordToolStripMenuItem),
            Function()
                ' The function returns False until the password dialog has appeared.
                Dim dlg As NewPasswordForm = Ui.Find(Of NewPasswordForm)()
                If dlg Is Nothing Then Return False
                ' Both boxes get the same text, and that text is the password the later login
                ' uses.
                dlg.passwordTextBox.Text = "changed"
                dlg.RepeatPasswordTextBox.Text = "changed"
                Return Ui.Click(dlg.OK_Button)
            End Function,
            Function()
                ' The dialog must be gone before the changed password is tried.
                If Ui.Find(Of NewPasswordForm)() IsNot Nothing Then Return False
                ' The changed password logs in, and the alias that comes back is the registered
                ' username.
                Assert.Equal(name, Ui.Ask(Function() Server.Login(name, "changed")).UserAlias)
                ' Column 0 holds the user's id, which the confirmation title "Delete User <id>
                ' Confirmation" contains.
                userID = row().Text
                Return Ui.Select(row()) AndAlso Ui.Click(frm.deleteUserContextMenuItem)
            End Function,
            Function() Ui.Answer("Delete User " & userID & " Confirmation", "Yes"),
            Function() row() Is Nothing AndAlso frm.usersListView.Enabled AndAlso Ui.Close(frm))
        ' Seven step functions are passed, and the asserted count equals that number.
        Assert.Equal(7, steps)
        ' After the delete, the same name and password only get the "[#]badlogin" token.
        Assert.Equal("[#]badlogin", Server.Login(name, "changed").TokenString)
    End Sub

    <Fact>
    Public Sub RaceTabMakesChangesAndDeletesARace()
        Dim name As String = Ui.Unique("Race")
        ' A file that is no image is left out of the image lists.
        IO.File.WriteAllText("media/notes.txt", "not an image")
        Dim frm As adminForm = NewAdminForm()
        Dim row = Function() Ui.Row(frm.racesListView, 1, name)
        ' The variable is declared outside the Try block so that the assert after Finally can read
        ' it.
        Dim steps As Integer
        ' The Try block makes sure the stray text file is removed even if a step or the form
        ' throws.
        Try
            steps = Ui.Run(Sub() frm.ShowDialog(),
                Function() OpenBuilder(frm, frm.raceTabPage),
                Function()
                    ' The function returns False until the races list is enabled, so no field is
                    ' set while the lists are still loading.
                    If Not frm.racesListView.Enabled Then Return False
                    ' Each of the three sex image radio buttons is checked in turn, and the shared
                    ' image combo is then set for that sex.
                    frm.unknownRaceImageRadioButton.Checked = True
                    frm.raceImagesComboBox.SelectedItem = "csd.png"
                    frm.maleRaceImageComboBox.Checked = True
                    frm.raceImagesComboBox.SelectedItem = "race.png"
                    frm.femaleRaceImageComboBox.Checked = True
                    ' The combo already shows race.png from the male choice, so the selection is
                    ' cleared first to make the female choice a real change.
                    frm.raceImagesComboBox.SelectedIndex = -1
                    frm.raceImagesComboBox.SelectedItem = "race.png"
                    ' The loop covers the male button and then the female button, with the names
                    ' as the form spells them, and runs through six portrait boxes for each.
                    For Each sex In {frm.racePortraitMailRadioButton, frm.racePortraitFemailRadioButton}
                        sex.Checked = True
                        Dim boxes() As PictureBox = {frm.racePortrait1PictureBox, frm.racePortrait2PictureBox, frm.racePortrait3PictureBox,
                                                     frm.racePortrait4PictureBox, frm.racePortrait5PictureBox, frm.racePortrait6PictureBox}
                        ' For i from 0 to 5, box i+1 gets portrait(i+1).png, so the sixth female
                        ' box ends up with portrait6.png, which is checked later as
                        ' FemalePortrait(5).
                        For i As Integer = 0 To 5
                            Ui.Press(boxes(i))
                            ' The selection is cleared before the pick, because the same file may
                            ' already be selected from the previous box or sex.
                            frm.racePortraitsComboBox.SelectedIndex = -1
                            frm.racePortraitsComboBox.SelectedItem = "portrait" & (i + 1) & ".png"
                        Next
                    Next
                    frm.raceNameTextBox.Text = name
                    frm.raceDescriptionTextBox.Text = "new"
                    ' A strength modifier of 2 is checked on the stored race later.
                    frm.raceStrModNumberBox.Value = 2
                    ' The button is clicked only once the form has enabled it.
                    Return frm.newRaceButton.Enabled AndAlso Ui.Click(frm.newRaceButton)
                End Function,
                Function() Ui.Select(row()),
                Function()
                    ' The function returns False until the selected race has loaded into the name
                    ' box and the update button is enabled.
                    If frm.raceNameTextBox.Text <> name OrElse Not frm.raceUpdateButton.Enabled Then Return False
                    frm.raceDescriptionTextBox.Text = "changed"
                    Return Ui.Click(frm.raceUpdateButton)
                End Function,
                Function()
                    ' This step waits for the list to be enabled again after the update.
                    If Not frm.racesListView.Enabled Then Return False
                    Dim race As New CharacterRace
                    ' The race is read back from the server by the id in column 0 of its row, so
                    ' what is checked is the stored record and not the form fields.
                    race.LoadXML(Ui.Ask(Function() Server.Characters.GetRace(Server.AdminToken(), CInt(row().Text))))
                    Assert.Equal("changed", race.Description)
                    Assert.Equal(2, race.StrengthModifier)
                    Assert.Equal("portrait6.png", race.FemalePortrait(5))
                    Return Ui.Select(row()) AndAlso Ui.Click(frm.DeleteRaceToolStripMenuItem)
                End Function,
                Function() frm.racesListView.Enabled AndAlso row() Is Nothing AndAlso Ui.Close(frm))
        Finally
            ' The file is deleted whether or not the steps succeeded.
            IO.File.Delete("media/notes.txt")
        End Try
        ' Six step functions are passed, and the asserted count equals that number.
        Assert.Equal(6, steps)
    End Sub

    <Fact>
    Public Sub ItemSkillTabMakesAndChangesASkillAndAnItemWithItsDice()
        Dim skill As String = Ui.Unique("Skill"), item As String = Ui.Unique("Item")
        Dim frm As adminForm = NewAdminForm()
        ' In the skills list, column 0 holds the name, column 1 the description and column 2 the
        ' id; items are looked up by their name in column 1.
        Dim skillRow = Function() Ui.Row(frm.skillsListView, 0, skill)
        Dim itemRow = Function() Ui.Row(frm.itemsListView, 1, item)
        Dim steps = Ui.Run(Sub() frm.ShowDialog(),
            Function() OpenBuilder(frm, frm.itemSkillTabPage),
            Function()
                ' The function returns False until the skills list is enabled and at least one
                ' item type has loaded, because index 0 of the type combo is picked later.
                If Not frm.skillsListView.Enabled Or frm.itemTypeComboBox.Items.Count = 0 Then Return False
                frm.skillNameTextBox.Text = skill
                frm.skillDescriptionTextBox.Text = "new"
                Return Ui.Click(frm.newSkillButton)
            End Function,
            Function()
                If Not Ui.Select(skillRow()) Then Return False
                frm.skillDescriptionTextBox.Text = "changed"
                Return Ui.Click(frm.updateSkillButton)
            End Function,
            Function()
                ' The required skill combo must list the new skill before the item can be given
                ' that skill.
                If skillRow()?.SubItems(1).Text <> "changed" OrElse Not frm.requiredSkillComboBox.Items.Contains(skill) Then Return False
                frm.itemNameTextBox.Text = item
                frm.itemDescriptionTextBox.Text = "new"
                frm.itemTypeComboBox.SelectedIndex = 0
                frm.requiredSkillComboBox.SelectedItem = skill
                frm.itemIconComboBox.SelectedItem = "icon.png"
                frm.itemImageComboBox.SelectedItem = "item.png"
                ' A defence value of 3 is set but is not checked on the stored item.
                frm.itemDefenceValueNumberBox.Value = 3
                ' Clicking the dice button opens the dice dialog that the next step fills in.
                Return Ui.Click(frm.itemDamageDiceButton)
            End Function,
            Function()
                Dim dice As dlgDiceForumla = Ui.Find(Of dlgDiceForumla)()
                If dice Is Nothing Then Return False
                ' Two dice with 6 sides and a modifier of 1 should show as "2d6+1" in the item's
                ' damage box.
                dice.numDice.Value = 2
                dice.numSides.Value = 6
                dice.numModifier.Value = 1
                Return Ui.Click(dice.OK_Button)
            End Function,
            Function() frm.itemDamageDiceTextBox.Text = "2d6+1" AndAlso frm.newItemButton.Enabled AndAlso Ui.Click(frm.newItemButton),
            Function() Ui.Select(itemRow()),
            Function()
                ' The function returns False until the selected item has loaded into the form and
                ' the update button is enabled.
                If frm.itemNameTextBox.Text <> item OrElse Not frm.updateItemButton.Enabled Then Return False
                frm.itemDescriptionTextBox.Text = "changed"
                Return Ui.Click(frm.updateItemButton)
            End Function,
            Function()
                ' The function returns False while the status label shows any text.
                If frm.statusToolStripLabel.Text <> "" Then Return False
                Dim stored As New InventoryItem
                stored.LoadXML(Ui.Ask(Function() Server.Characters.GetItem(Server.AdminToken(), CInt(itemRow().Text))))
                ' The function returns False until the stored description reads "changed", so the
                ' asserts below check the record after the update.
                If stored.Description <> "changed" Then Return False
                Assert.Equal("2d6+1", stored.DamageDice.ToString)
                ' The stored required skill id must equal the id shown in column 2 of the skill's
                ' row.
                Assert.Equal(CInt(skillRow().SubItems(2).Text), stored.RequiredSkillID)
                Assert.Equal("icon.png", stored.IconImageName)
                Return Ui.Close(frm)
            End Function)
        ' Nine step functions are passed, and the asserted count equals that number.
        Assert.Equal(9, steps)
    End Sub

    <Fact>
    Public Sub ClassTabMakesAndChangesAClassAndAGuild()
        Dim tag As String = Ui.Unique("C")
        ' Later steps look for tag+"Skill", tag+"Item" and tag+"Guild" in the lists after this
        ' call.
        WizardTests.SeedWorld(tag)
        Dim className As String = tag & "Fighter", guildName As String = tag & "Order"
        Dim frm As adminForm = NewAdminForm()
        Dim classRow = Function() Ui.Row(frm.classesListView, 1, className)
        Dim guildRow = Function() Ui.Row(frm.guildsListView, 1, guildName)
        Dim steps = Ui.Run(Sub() frm.ShowDialog(),
            Function() OpenBuilder(frm, frm.classTabPage),
            Function()
                ' The function returns False until the skill combo and item combo list the tagged
                ' names and the guild's class combo holds at least one entry.
                If Not frm.classSkillComboBox.Items.Contains(tag & "Skill") OrElse Not frm.classInitialItemsComboBox.Items.Contains(tag & "Item") OrElse frm.guildInitialClassComboBox.Items.Count = 0 Then Return False
                frm.classNameTextBox.Text = className
                frm.classDescriptionTextBox.Text = "new"
                frm.classMinStrNumberBox.Value = 10
                ' One skill and one item are added to the class, because a class without both is
                ' not valid, as the class round-trip test expects.
                frm.classSkillComboBox.Text = tag & "Skill"
                Ui.Press(frm.addClassSkillButton)
                frm.classInitialItemsComboBox.Text = tag & "Item"
                Ui.Press(frm.classAddItemButton)
                Return frm.newClassButton.Enabled AndAlso Ui.Click(frm.newClassButton)
            End Function,
            Function() Ui.Select(classRow()),
            Function()
                If frm.classNameTextBox.Text <> className OrElse Not frm.updateClassButton.Enabled Then Return False
                ' When the saved class is selected again, its skill comes back as the first entry
                ' in the initial skills list.
                Assert.Equal(tag & "Skill", frm.classInitialSkillsListView.Items(0).Text)
                frm.classDescriptionTextBox.Text = "changed"
                Return Ui.Click(frm.updateClassButton)
            End Function,
            Function()
                ' Column 2 of the class row holds the description, and the new class must be
                ' offered as a guild's initial class before the guild is made.
                If classRow()?.SubItems(2).Text <> "changed" OrElse Not frm.guildInitialClassComboBox.Items.Contains(className) Then Return False
                frm.guildNameTextBox.Text = guildName
                frm.guildDescriptionTextBox.Text = "new"
                frm.guildInitialClassComboBox.SelectedItem = className
                Return frm.newGuildButton.Enabled AndAlso Ui.Click(frm.newGuildButton)
            End Function,
            Function() Ui.Select(guildRow()),
            Function()
                If frm.guildNameTextBox.Text <> guildName OrElse Not frm.updateGuildButton.Enabled Then Return False
                ' When the guild is selected, its initial class combo shows the class it was saved
                ' with.
                Assert.Equal(className, frm.guildInitialClassComboBox.Text)
                frm.guildDescriptionTextBox.Text = "changed"
                Return Ui.Click(frm.updateGuildButton)
            End Function,
            Function()
                If guildRow() Is Nothing Then Return False
                Dim guild As New CharacterGuild
                guild.LoadXML(Ui.Ask(Function() Server.Characters.GetGuild(Server.AdminToken(), CInt(guildRow().Text))))
                If guild.Description <> "changed" Then Return False
                ' The stored guild's initial class id must equal the id in column 0 of the class
                ' row.
                Assert.Equal(CInt(classRow().Text), guild.InitialClassID)
                ' After the class loads, a new skill still reaches the class's skill list.
                frm.skillNameTextBox.Text = tag & "Parry"
                frm.skillDescriptionTextBox.Text = "A skill"
                Return Ui.Click(frm.newSkillButton)
            End Function,
            Function()
                If Not frm.classSkillComboBox.Items.Contains(tag & "Parry") Then Return False
                ' The guild named in the menu is deleted, though another is still loaded.
                Ui.Select(Ui.Row(frm.guildsListView, 1, tag & "Guild"))
                Return Ui.Press(frm.DeleteGuildToolStripMenuItem)
            End Function,
            Function() Ui.Row(frm.guildsListView, 1, tag & "Guild") Is Nothing AndAlso guildRow() IsNot Nothing AndAlso Ui.Close(frm))
        ' Ten step functions are passed, and the asserted count equals that number.
        Assert.Equal(10, steps)
    End Sub

    <Fact>
    Public Sub AnAdminWhoseOwnDeleteIsRefusedKeepsTheConsole()
        Dim name As String = Ui.Unique("boss")
        Server.Register(name)
        Dim token As String = Server.AdminToken()
        ' The admin token is used, but AdminUsername is set to the new user's name, so that user's
        ' row is the form's own.
        Dim frm As New adminForm With {.TokenString = token, .AdminUsername = name}
        Dim userID As String = ""
        Dim steps = Ui.Run(Sub() frm.ShowDialog(),
            Function()
                If Not Ui.Select(Ui.Row(frm.usersListView, 1, name)) Then Return False
                ' The id in column 0 is kept for both the remote delete and the confirmation
                ' title.
                userID = frm.usersListView.SelectedItems(0).Text
                ' Deleted elsewhere first, so the form's delete is refused.
                Ui.Ask(Function() New TyranntOnlineUserService.TyranntUserServiceClient().RemoveUser(token, CInt(userID)))
                ' Three dialogs follow in this order: the delete confirmation, the own-user
                ' confirmation, and the server error.
                Return Ui.Click(frm.deleteUserContextMenuItem)
            End Function,
            Function() Ui.Answer("Delete User " & userID & " Confirmation", "Yes"),
            Function() Ui.Answer("Delete Own User / Loggof Confirmation", "Yes"),
            Function() Ui.Answer("RemoveUser - Error From Server [DEBUG]", "OK"),
            Function() frm.usersListView.Enabled AndAlso frm.Visible AndAlso Ui.Close(frm))
        ' The last step needs the list enabled and the form still visible, so a refused delete of
        ' the user's own account leaves the console open.
        Assert.Equal(5, steps)
    End Sub

    <Fact>
    Public Sub AdminFormReportsAServerItCannotReachAndLoadsOnceItCan()
        Dim tag As String = Ui.Unique("D")
        WizardTests.SeedWorld(tag)
        Dim frm As adminForm = NewAdminForm()
        ' Until the later Connect(frm, True) step, every load is expected to end in one of the
        ' failure dialogs listed below.
        Ui.Connect(frm, False)
        ' One failure title is expected for the users list and six for the builder lists: races,
        ' skills, items, item types, classes and guilds.
        Dim users As New List(Of String) From {"Get Users Failed"}
        Dim lists As New List(Of String) From {"Failed to get Races", "Failed to get Skills", "Failed to get Items", "Failed to get Item Types", "Failed to get Classes", "Failed to get Guilds"}
        Dim steps = Ui.Run(Sub() frm.ShowDialog(),
            Function() Ui.AnswerAll(users),
            Function() OpenBuilder(frm, frm.raceTabPage),
            Function() Ui.AnswerAll(lists),
            Function()
                ' The function returns False until the races list is enabled again after the
                ' failures.
                If Not frm.racesListView.Enabled Then Return False
                Ui.Connect(frm, True)
                ' Going back to the first tab makes the OpenBuilder call that follows a new
                ' selection of the builder tab after the reconnect.
                frm.mainTabControl.SelectedIndex = 0
                Return OpenBuilder(frm, frm.raceTabPage)
            End Function,
            Function() Ui.Row(frm.racesListView, 1, tag & "Race") IsNot Nothing AndAlso Ui.Row(frm.itemsListView, 1, tag & "Item") IsNot Nothing AndAlso
                       Ui.Row(frm.guildsListView, 1, tag & "Guild") IsNot Nothing AndAlso frm.itemTypeComboBox.Items.Count > 0 AndAlso Ui.Close(frm))
        ' Five step functions are passed, and the asserted count equals that number.
        Assert.Equal(5, steps)
    End Sub
End Class
