' Gives the admin form its race, skill and item editors, plus the start of class loading, all
' backed by asynchronous calls on CharClient that pass the session _token. Each action follows the
' same path: a click disables the affected controls, sets the status label and starts an XxxAsync
' call, and the matching Completed handler shows any error, re-enables the controls and often
' reloads the list. Get replies are XML, and a reply containing "[#]" is shown as an error
' instead. Add, update and delete replies mean success only when they are empty. The skill, item
' and item-type loads fill lookup tables in both directions, which the item editor needs before it
' can turn stored IDs into names.
Imports System.Xml.Linq
Imports TyranntEngine

Partial Public Class adminForm
    Inherits System.Windows.Forms.Form

#Region "Race handling"

    ''' <summary>
    ''' Sends the whole _currentRace, serialised with ToXElement, as the new race; the group box
    ''' stays disabled until a list reload re-enables it.
    ''' </summary>
    Private Sub newRaceButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles newRaceButton.Click
        raceDetailsGroupBox.Enabled = False
        statusToolStripLabel.Text = "Adding Race"
        CharClient.AddRaceAsync(_token, _currentRace.ToXElement.ToString)
    End Sub

    ''' <summary>
    ''' An empty Result means the add succeeded, and any other text is the server's error message.
    ''' The list is reloaded in both cases, so the view always matches the server.
    ''' </summary>
    Private Sub CharClient_AddRaceCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.AddRaceCompletedEventArgs) Handles CharClient.AddRaceCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Add Race Failed")
        End If
        newRaceButton.Enabled = True
        statusToolStripLabel.Text = ""
        LoadRaces()

    End Sub

    ''' <summary>
    ''' The race list's first column holds the numeric race ID, so selecting a row fetches that
    ''' race's full record from the service rather than using the row's text.
    ''' </summary>
    Private Sub racesListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles racesListView.SelectedIndexChanged
        If racesListView.SelectedItems.Count > 0 Then
            Dim selectedItem As ListViewItem = racesListView.SelectedItems(0)
            Dim strRaceId As String = selectedItem.Text
            Dim raceId As Integer

            ' The row text comes from the id attribute of the server's XML, so a non-numeric value
            ' stops here before any call is made.
            If Not Integer.TryParse(strRaceId, raceId) Then
                MessageBox.Show("Race ID " & selectedItem.Text & " Is not a valid number", "Error Getting Race", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The details box stays disabled until CharClient_GetRaceCompleted has loaded the
            ' race, so edits can't mix old and new values.
            raceDetailsGroupBox.Enabled = False
            statusToolStripLabel.Text = "Getting Race " & selectedItem.SubItems(0).Text & " ..."
            CharClient.GetRaceAsync(_token, raceId)
        End If
    End Sub

    ''' <summary>
    ''' _loadingRaces lets only one race list request be outstanding at a time; calls made while one
    ''' is pending are dropped. Completion handlers clear the flag again.
    ''' </summary>
    Private Sub LoadRaces()
        If Not _loadingRaces Then
            statusToolStripLabel.Text = "Getting Races"
            raceDetailsGroupBox.Enabled = False
            racesListView.Enabled = False
            CharClient.GetRacesAsync(_token)
            ' The flag is set after the call is started, but the completion handler is raised
            ' later through the form's message loop, so it still sees the flag set.
            _loadingRaces = True
        End If
    End Sub

    ''' <summary>
    ''' On success the reply is loaded into the existing _currentRace object and shown. The details
    ''' box is re-enabled whether or not the fetch worked.
    ''' </summary>
    Private Sub CharClient_GetRaceCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.GetRaceCompletedEventArgs) Handles CharClient.GetRaceCompleted
        statusToolStripLabel.Text = ""
        raceDetailsGroupBox.Enabled = True
        ' A reply containing "[#]" is error text from the service and is not parsed as race XML.
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Race", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            _currentRace.LoadXML(e.Result)
            RefreshRaceDetails()
            _loadingRaces = False
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the race list from the XML reply: each race element becomes one row, with its id
    ''' attribute as the row text and its name child as the single subitem. For example, an element
    ''' with id "4" and name "Dwarf" gives the row "4" | "Dwarf".
    ''' </summary>
    Private Sub CharClient_GetRacesCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.GetRacesCompletedEventArgs) Handles CharClient.GetRacesCompleted

        Dim listViewItem As ListViewItem
        Dim listViewSubItem As String

        ' A failed call or an error reply is not XML. As for skills, the flag is cleared on this
        ' path too, or LoadRaces would ignore every later request.
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Races", MessageBoxButtons.OK, MessageBoxIcon.Error)
            statusToolStripLabel.Text = ""
            racesListView.Enabled = True
            raceDetailsGroupBox.Enabled = True
            _loadingRaces = False
            Exit Sub
        End If

        ' The old rows are removed only once the reply is known to be usable, so an error keeps
        ' the previous list on screen.
        racesListView.Items.Clear()

        Dim tr As System.IO.TextReader = New System.IO.StringReader(e.Result)

        Dim el As XElement = XElement.Load(tr)

        ' Descendants finds race elements at any depth below the root, not only its direct
        ' children.
        For Each listNode As XElement In el.Descendants(XName.Get("race"))


            listViewItem = New ListViewItem



            ' The context menu's delete label relies on this layout, reading the name from
            ' SubItems(1), because SubItems(0) is the row text itself.
            listViewItem.Text = listNode.@id

            listViewSubItem = listNode.<name>.Value
            listViewItem.SubItems.Add(listViewSubItem)

            racesListView.Items.Add(listViewItem)

        Next



        statusToolStripLabel.Text = ""
        racesListView.Enabled = True
        raceDetailsGroupBox.Enabled = True
        ' Buttons are re-checked against _currentRace only after the list is rebuilt, because the
        ' loading steps above leave them in whatever state the last action set.
        CheckValidRace()
        _loadingRaces = False


    End Sub

    ''' <summary>
    ''' Adding needs a valid race. Updating also needs a server-assigned ID, and -1 marks a race
    ''' that was never saved: a valid race with RaceID -1 enables New but not Update.
    ''' </summary>
    Private Sub CheckValidRace()
        If _currentRace.IsValid Then
            newRaceButton.Enabled = True
            If _currentRace.RaceID <> -1 Then
                raceUpdateButton.Enabled = True
            Else
                raceUpdateButton.Enabled = False
            End If
        Else
            newRaceButton.Enabled = False
            raceUpdateButton.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Sends the whole current race, including its RaceID, so the service can tell which record to
    ''' replace.
    ''' </summary>
    Private Sub raceUpdateButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles raceUpdateButton.Click
        raceDetailsGroupBox.Enabled = False
        statusToolStripLabel.Text = "Updating Race"
        CharClient.UpdateRaceAsync(_token, _currentRace.ToXElement.ToString)

    End Sub

    ''' <summary>
    ''' Same reply rule as add: an empty Result is success. The list is reloaded in both cases.
    ''' </summary>
    Private Sub CharClient_UpdateRaceCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.UpdateRaceCompletedEventArgs) Handles CharClient.UpdateRaceCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Add Race Failed")
        End If
        newRaceButton.Enabled = True
        statusToolStripLabel.Text = ""
        LoadRaces()


    End Sub

    ''' <summary>
    ''' Swapping in a fresh CharacterRace discards the edits. RefreshRaceDetails then shows the
    ''' empty record.
    ''' </summary>
    Private Sub raceClearButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles raceClearButton.Click
        _currentRace = New CharacterRace

        RefreshRaceDetails()
    End Sub

    ''' <summary>
    ''' Reads SelectedItems(0) without checking it, which relies on racesContextMenuStrip_Opening
    ''' cancelling the menu when no row is selected.
    ''' </summary>
    Private Sub DeleteRaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRaceToolStripMenuItem.Click
        Dim strRaceId = racesListView.SelectedItems(0).Text
        Dim raceId As Integer

        If Not Integer.TryParse(strRaceId, raceId) Then
            MessageBox.Show("Race ID " & strRaceId & " is invalid", "Failed to delete Race", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else
            racesListView.Enabled = False
            raceDetailsGroupBox.Enabled = False
            ' Both the list and the details are disabled so no second delete or edit can start
            ' while this one is pending.
            CharClient.DeleteRaceAsync(_token, raceId)
        End If

    End Sub

    ''' <summary>
    ''' Re-enables the list and details even on failure, then reloads so a deleted race disappears
    ''' from the view.
    ''' </summary>
    Private Sub CharClient_DeleteRaceCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.DeleteRaceCompletedEventArgs) Handles CharClient.DeleteRaceCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Delete Race Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        racesListView.Enabled = True
        raceDetailsGroupBox.Enabled = True
        LoadRaces()
    End Sub

    ''' <summary>
    ''' Cancelling the Opening event keeps the menu hidden when nothing is selected. Otherwise the
    ''' menu item is labelled with the selected race's name.
    ''' </summary>
    Private Sub racesContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles racesContextMenuStrip.Opening
        If racesListView.SelectedItems.Count = 0 Then
            e.Cancel = True
        Else
            DeleteRaceToolStripMenuItem.Text = "Delete " & racesListView.SelectedItems(0).SubItems(1).Text
        End If
    End Sub

#End Region

#Region "Skill handling"

    ''' <summary>
    ''' Each keystroke copies the text straight into _currentSkill and re-evaluates the buttons, so
    ''' there is no separate save-to-model step before Add or Update.
    ''' </summary>
    Private Sub skillNameTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skillNameTextBox.TextChanged
        _currentSkill.Name = skillNameTextBox.Text
        CheckValidSkill()
    End Sub

    Private Sub skillDescriptionTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skillDescriptionTextBox.TextChanged
        _currentSkill.Description = skillDescriptionTextBox.Text
        CheckValidSkill()
    End Sub


    ''' <summary>
    ''' Same rule as for races: a valid skill with ID -1 can only be added, and one with a real ID
    ''' can also be updated.
    ''' </summary>
    Private Sub CheckValidSkill()
        If _currentSkill.IsValid Then
            newSkillButton.Enabled = True
            If _currentSkill.ID <> -1 Then
                updateSkillButton.Enabled = True
            Else
                updateSkillButton.Enabled = False
            End If
        Else
            newSkillButton.Enabled = False
            updateSkillButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' _loadingSkills drops repeat requests while a skill list load is pending. Both branches of
    ''' CharClient_GetSkillsCompleted clear it.
    ''' </summary>
    Private Sub LoadSkills()
        If Not _loadingSkills Then
            statusToolStripLabel.Text = "Getting Skills"
            EnableSkillForm(False)
            CharClient.GetSkillsAsync(_token)
            _loadingSkills = True


        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the skill list and everything derived from it from one reply: the list rows, both
    ''' combo boxes that choose a skill, and the two lookup tables.
    ''' </summary>
    Private Sub CharClient_GetSkillsCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.GetSkillsCompletedEventArgs) Handles CharClient.GetSkillsCompleted

        Dim listViewItem As ListViewItem

        ' A failed call or an error reply is not XML, so it has to be caught here before
        ' XElement.Load sees it. The flag is cleared on this path too, or LoadSkills would ignore
        ' every later request.
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Skills", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _loadingSkills = False
            EnableSkillForm(True)
            Exit Sub
        End If

        ' Each skill row has three columns: the name as row text, the description as SubItems(1)
        ' and the ID as SubItems(2). The selection and delete handlers read the ID from
        ' SubItems(2).
        skillsListView.Items.Clear()

        Dim tr As System.IO.TextReader = New System.IO.StringReader(e.Result)

        Dim el As XElement = XElement.Load(tr)

        Dim skillsList As IEnumerable(Of XElement) = el.Descendants(XName.Get("skill"))

        Dim skillName As String
        Dim skillDescription As String
        Dim skillId As String

        ' Both tables and both combo boxes are cleared together so that they hold exactly the
        ' skills in this reply.
        requiredSkillComboBox.Items.Clear()
        _skillTable.Clear()
        _skillValueTable.Clear()
        classSkillComboBox.Items.Clear()
        For Each listNode As XElement In skillsList


            listViewItem = New ListViewItem

            skillName = listNode.<name>.Value

            skillDescription = listNode.<desc>.Value

            skillId = listNode.@id

            listViewItem.Text = skillName
            requiredSkillComboBox.Items.Add(skillName)
            ' _skillTable maps ID text to name, for RefreshItemDetails to display an item's
            ' required skill. _skillValueTable maps name back to ID, for requiredSkillComboBox.
            ' For example, ID "7" named "Archery" is stored as "7"→"Archery" and "Archery"→"7".
            _skillTable.Add(skillId, skillName)
            _skillValueTable.Add(skillName, skillId)
            listViewItem.SubItems.Add(skillDescription)
            listViewItem.SubItems.Add(skillId.ToString)
            classSkillComboBox.Items.Add(skillName)

            skillsListView.Items.Add(listViewItem)


        Next

        statusToolStripLabel.Text = ""
        EnableSkillForm(True)
        _loadingSkills = False
    End Sub

    ''' <summary>
    ''' Only the name and description are sent. The ID is not sent because the service assigns it.
    ''' </summary>
    Private Sub newSkillButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles newSkillButton.Click
        EnableSkillForm(False)
        statusToolStripLabel.Text = "Adding New Skill"
        CharClient.AddSkillAsync(_token, _currentSkill.Name, _currentSkill.Description)

    End Sub

    ''' <summary>
    ''' The list is reloaded only on success, so a failed add leaves the typed values in place to be
    ''' corrected.
    ''' </summary>
    Private Sub CharClient_AddSkillCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.AddSkillCompletedEventArgs) Handles CharClient.AddSkillCompleted
        EnableSkillForm(True)
        statusToolStripLabel.Text = ""
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Add Skill Failed")


        Else
            LoadSkills()
        End If
    End Sub

    ''' <summary>
    ''' Unlike add, the skill's ID is passed so the service can find the record to change.
    ''' </summary>
    Private Sub updateSkillButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles updateSkillButton.Click
        EnableSkillForm(False)
        statusToolStripLabel.Text = "Updating Skill"
        CharClient.UpdateSkillAsync(_token, _currentSkill.ID, _currentSkill.Name, _currentSkill.Description)
    End Sub

    ''' <summary>
    ''' The list is reloaded after a failure as well as after success, so the rows reflect the
    ''' server.
    ''' </summary>
    Private Sub CharClient_UpdateSkillCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.UpdateSkillCompletedEventArgs) Handles CharClient.UpdateSkillCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Update Skill Failed")
        End If

        EnableSkillForm(True)
        statusToolStripLabel.Text = ""
        LoadSkills()
    End Sub

    ''' <summary>
    ''' The ID is read from the third column, not the row text, because skill rows show the name
    ''' first. A selected row is guaranteed by skillsContextMenuStrip_Opening.
    ''' </summary>
    Private Sub DeleteSkillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSkillToolStripMenuItem.Click
        Dim strSkillId = skillsListView.SelectedItems(0).SubItems(2).Text
        Dim skillId As Integer

        If Not Integer.TryParse(strSkillId, skillId) Then
            MessageBox.Show("Skill ID " & strSkillId & " is invalid", "Failed to delete skill", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else
            EnableSkillForm(False)
            CharClient.DeleteSkillAsync(_token, skillId)
        End If
    End Sub

    Private Sub CharClient_DeleteSkillCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.DeleteSkillCompletedEventArgs) Handles CharClient.DeleteSkillCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Delete Skill Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
        EnableSkillForm(True)
        LoadSkills()
    End Sub

    ''' <summary>
    ''' Unlike races and items, a selected skill is not fetched from the service. Its ID, name and
    ''' description are copied from the row's own columns into _currentSkill.
    ''' </summary>
    Private Sub skillsListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skillsListView.SelectedIndexChanged
        If skillsListView.SelectedItems.Count > 0 Then
            Dim selectedItem As ListViewItem = skillsListView.SelectedItems(0)
            Dim strskillid As String = selectedItem.SubItems(2).Text
            Dim skillid As Integer

            If Not Integer.TryParse(strskillid, skillid) Then
                MessageBox.Show("Skill ID " & selectedItem.Text & " Is not a valid number", "Error Selecting Race", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The ID is set first so that the TextChanged handlers raised by RefreshSkillDetails
            ' re-check the buttons against the saved ID, not against -1.
            _currentSkill.ID = skillid
            _currentSkill.Name = selectedItem.Text
            _currentSkill.Description = selectedItem.SubItems(1).Text
            RefreshSkillDetails()

        End If

    End Sub

    ''' <summary>
    ''' Skill rows show the name as row text, so the label uses Text rather than SubItems(1) as the
    ''' race and item menus do.
    ''' </summary>
    Private Sub skillsContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles skillsContextMenuStrip.Opening
        If skillsListView.SelectedItems.Count = 0 Then
            e.Cancel = True
        Else
            DeleteSkillToolStripMenuItem.Text = "Delete " & skillsListView.SelectedItems(0).Text
        End If
    End Sub

    ''' <summary>
    ''' Setting the text boxes raises their TextChanged handlers, which write the same values back
    ''' into _currentSkill and re-check the buttons.
    ''' </summary>
    Private Sub RefreshSkillDetails()
        skillNameTextBox.Text = _currentSkill.Name
        skillDescriptionTextBox.Text = _currentSkill.Description
        CheckValidSkill()
    End Sub

    ''' <summary>
    ''' When enabling, the buttons are first all switched on, and CheckValidSkill then switches off
    ''' any the current skill doesn't allow. Disabling turns everything off without a check.
    ''' </summary>
    Private Sub EnableSkillForm(ByVal enabled As Boolean)
        skillsListView.Enabled = enabled
        newSkillButton.Enabled = enabled
        updateSkillButton.Enabled = enabled
        If enabled Then
            CheckValidSkill()
        End If
    End Sub

#End Region

#Region "Item Handling"

    ''' <summary>
    ''' Item lists and item types have separate guard flags, so both can be pending at once while
    ''' each blocks its own repeats.
    ''' </summary>
    Private Sub LoadItems()
        If Not _loadingItems Then
            statusToolStripLabel.Text = "Getting Items"
            EnableItemForm(False)
            CharClient.GetItemsAsync(_token)
            _loadingItems = True
        End If
    End Sub


    ''' <summary>
    ''' Fills itemTypeComboBox and the ID↔name tables for item types, which the type combo and
    ''' RefreshItemDetails depend on.
    ''' </summary>
    Private Sub LoadItemTypes()
        If Not _loadingItemTypes Then
            statusToolStripLabel.Text = "Getting Item Types"
            EnableItemForm(False)
            CharClient.GetItemTypesAsync(_token)
            _loadingItemTypes = True
        End If
    End Sub

    ''' <summary>
    ''' Item rows hold the ID as row text and the name as SubItems(1). Each name also goes into both
    ''' combo boxes that choose an item and into the two item lookup tables.
    ''' </summary>
    Private Sub CharClient_GetItemsCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.GetItemsCompletedEventArgs) Handles CharClient.GetItemsCompleted

        Dim listViewItem As ListViewItem
        Dim listViewSubItem As String

        ' Same as for skills: the flag is cleared on the error path, or items never reload.
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Items", MessageBoxButtons.OK, MessageBoxIcon.Error)
            statusToolStripLabel.Text = ""
            _loadingItems = False
            EnableItemForm(True)
            Exit Sub
        End If

        itemsListView.Items.Clear()

        Dim tr As System.IO.TextReader = New System.IO.StringReader(e.Result)

        Dim el As XElement = XElement.Load(tr)

        ' The tables and combos are cleared here, after the error check, so a failed reload keeps
        ' the last good data.
        Dim itemsList As IEnumerable(Of XElement) = el.Descendants(XName.Get("item"))
        _itemsTable.Clear()
        _itemsValueTable.Clear()
        chargesItemComboBox.Items.Clear()
        classInitialItemsComboBox.Items.Clear()
        For Each listNode As XElement In itemsList


            listViewItem = New ListViewItem



            listViewItem.Text = listNode.@id
            ' _itemsTable maps ID text to name and _itemsValueTable maps name to ID, the same
            ' two-way layout as the skill tables. chargesItemComboBox and RefreshItemDetails use
            ' them.
            _itemsTable.Add(listViewItem.Text, listNode.<name>.Value)
            _itemsValueTable.Add(listNode.<name>.Value, listViewItem.Text)

            chargesItemComboBox.Items.Add(listNode.<name>.Value)

            listViewSubItem = listNode.<name>.Value
            listViewItem.SubItems.Add(listViewSubItem)

            itemsListView.Items.Add(listViewItem)
            classInitialItemsComboBox.Items.Add(listNode.<name>.Value)

        Next

        statusToolStripLabel.Text = ""
        EnableItemForm(True)
        _loadingItems = False
    End Sub

    ''' <summary>
    ''' Item types appear only in the combo box and the two tables, not in a list view. The error
    ''' path clears _loadingItemTypes so later loads can run.
    ''' </summary>
    Private Sub CharClient_GetItemTypesCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.GetItemTypesCompletedEventArgs) Handles CharClient.GetItemTypesCompleted

        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Item Types", MessageBoxButtons.OK, MessageBoxIcon.Error)
            statusToolStripLabel.Text = ""
            _loadingItemTypes = False
            EnableItemForm(True)
            Exit Sub
        End If

        itemTypeComboBox.Items.Clear()

        Dim tr As System.IO.TextReader = New System.IO.StringReader(e.Result)

        Dim el As XElement = XElement.Load(tr)

        Dim itemTypesList As IEnumerable(Of XElement) = el.Descendants(XName.Get("itemType"))

        Dim itemType As String

        _itemTypeHashTable.Clear()
        _itemTypeValueHashTable.Clear()

        For Each listNode As XElement In itemTypesList

            itemType = listNode.<name>.Value
            itemTypeComboBox.Items.Add(itemType)
            ' _itemTypeHashTable maps the id attribute to the type name and
            ' _itemTypeValueHashTable maps the name back to the id. RefreshItemDetails uses the
            ' first and itemTypeComboBox_SelectedIndexChanged the second.
            _itemTypeHashTable.Add(listNode.@id, itemType)
            _itemTypeValueHashTable.Add(itemType, listNode.@id)

        Next

        statusToolStripLabel.Text = ""
        EnableItemForm(True)
        _loadingItemTypes = False
    End Sub

    ''' <summary>
    ''' A valid item with ID -1 can only be added, and one with a saved ID can also be updated; an
    ''' invalid item disables both buttons.
    ''' </summary>
    Private Sub CheckValidItem()
        If _currentItem.IsValid Then
            newItemButton.Enabled = True
            If _currentItem.ID <> -1 Then
                updateItemButton.Enabled = True
            Else
                updateItemButton.Enabled = False
            End If
        Else
            newItemButton.Enabled = False
            updateItemButton.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Like the skill text boxes, this writes each edit straight into _currentItem.
    ''' </summary>
    Private Sub itemNameTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemNameTextBox.TextChanged
        _currentItem.Name = itemNameTextBox.Text
        CheckValidItem()
    End Sub

    Private Sub itemDescriptionTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemDescriptionTextBox.TextChanged
        _currentItem.Description = itemDescriptionTextBox.Text
        CheckValidItem()
    End Sub

    ''' <summary>
    ''' Stores the chosen file name on the item and previews it. An empty name clears the picture
    ''' rather than loading a file.
    ''' </summary>
    Private Sub itemIconComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemIconComboBox.SelectedIndexChanged
        _currentItem.IconImageName = itemIconComboBox.Text
        If _currentItem.IconImageName = "" Then
            itemIconPictureBox.Image = Nothing
        Else
            ' The path is relative, so it is resolved against the process's current directory, not
            ' necessarily the executable's folder.
            itemIconPictureBox.Load("./media/" & _currentItem.IconImageName)
        End If

    End Sub

    Private Sub itemImageComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemImageComboBox.SelectedIndexChanged
        _currentItem.DescriptiveImageName = itemImageComboBox.Text

        If _currentItem.DescriptiveImageName = "" Then
            itemPictureBox.Image = Nothing
        Else
            itemPictureBox.Load("./media/" & _currentItem.DescriptiveImageName)
        End If


    End Sub

    ''' <summary>
    ''' The dialog starts with the item's current damage dice, and whatever its Dice property holds
    ''' after it closes is stored back. The dialog's result is not checked.
    ''' </summary>
    Private Sub itemDamageDiceButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemDamageDiceButton.Click
        Dim formDialog = New dlgDiceForumla
        formDialog.Dice = _currentItem.DamageDice
        formDialog.ShowDialog()
        ' The dialog is disposed explicitly because a form shown with ShowDialog is not disposed
        ' when it closes.
        _currentItem.DamageDice = formDialog.Dice
        formDialog.Dispose()
        formDialog = Nothing
        RefreshItemDetails()
    End Sub

    Private Sub itemHealingDiceButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemHealingDiceButton.Click
        Dim formDialog = New dlgDiceForumla
        formDialog.Dice = _currentItem.HealDice
        formDialog.ShowDialog()
        _currentItem.HealDice = formDialog.Dice
        formDialog.Dispose()
        formDialog = Nothing
        RefreshItemDetails()
    End Sub

    ''' <summary>
    ''' Hands the typed text to the dice object's FromString when the box loses focus. The refresh
    ''' then shows the dice's own ToString form in place of the raw text.
    ''' </summary>
    Private Sub itemDamageDiceTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemDamageDiceTextBox.LostFocus
        _currentItem.DamageDice.FromString = itemDamageDiceTextBox.Text
        RefreshItemDetails()
    End Sub

    Private Sub itemHealingDiceTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemHealingDiceTextBox.LostFocus
        _currentItem.HealDice.FromString = itemHealingDiceTextBox.Text
        RefreshItemDetails()
    End Sub

    ''' <summary>
    ''' Maps the chosen type name to its ID through _itemTypeValueHashTable. If the stored ID text
    ''' isn't a number, the item keeps its previous type ID.
    ''' </summary>
    Private Sub itemTypeComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemTypeComboBox.SelectedIndexChanged
        Dim intitemtypeid As Integer
        If Integer.TryParse(_itemTypeValueHashTable(itemTypeComboBox.Text), intitemtypeid) Then
            _currentItem.ItemTypeID = intitemtypeid
        End If

        RefreshItemDetails()
    End Sub

    ''' <summary>
    ''' Uses the name-to-ID skill table filled by CharClient_GetSkillsCompleted, so skills must be
    ''' loaded before a required skill can be chosen.
    ''' </summary>
    Private Sub requiredSkillComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles requiredSkillComboBox.SelectedIndexChanged
        Dim intskillid As Integer
        If Integer.TryParse(_skillValueTable(requiredSkillComboBox.Text), intskillid) Then
            _currentItem.RequiredSkillID = intskillid
        End If
        RefreshItemDetails()
    End Sub

    ''' <summary>
    ''' The item that supplies charges is chosen by name and stored by ID, using the item tables
    ''' built by the last item list load.
    ''' </summary>
    Private Sub chargesItemComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chargesItemComboBox.SelectedIndexChanged
        Dim intitemid As Integer
        If Integer.TryParse(_itemsValueTable(chargesItemComboBox.Text), intitemid) Then
            _currentItem.ChargesItemID = intitemid
        End If
        RefreshItemDetails()
    End Sub

    Private Sub itemKeyNumberNumericBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemKeyNumberNumericBox.ValueChanged
        ' The numeric box holds a Decimal, and Convert.ToInt32 rounds it to the nearest whole
        ' number, with halves going to the even value: 2.5 becomes 2 and 3.5 becomes 4.
        _currentItem.KeyNumber = Convert.ToInt32(itemKeyNumberNumericBox.Value)
        CheckValidItem()
    End Sub

    Private Sub numChargesNumbericBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numChargesNumbericBox.ValueChanged
        _currentItem.NumberOfCharges = Convert.ToInt32(numChargesNumbericBox.Value)
        CheckValidItem()

    End Sub

    Private Sub itemDefenceValueNumberBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemDefenceValueNumberBox.ValueChanged
        _currentItem.DefenceValue = Convert.ToInt32(itemDefenceValueNumberBox.Value)
        CheckValidItem()
    End Sub

    ''' <summary>
    ''' Sends the whole current item as XML. The buttons stay disabled until the completion handler
    ''' re-enables them.
    ''' </summary>
    Private Sub newItemButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles newItemButton.Click
        statusToolStripLabel.Text = "Adding Item"
        EnableItemForm(False)
        CharClient.AddItemAsync(_token, _currentItem.ToXElement.ToString)

    End Sub

    ''' <summary>
    ''' The item list is reloaded only after a successful add, and a failure leaves the form's
    ''' values for correction.
    ''' </summary>
    Private Sub CharClient_AddItemCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.AddItemCompletedEventArgs) Handles CharClient.AddItemCompleted
        statusToolStripLabel.Text = ""
        EnableItemForm(True)
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Add Item Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Sends the full item including its ID, from which the service identifies the record to
    ''' replace.
    ''' </summary>
    Private Sub updateItemButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles updateItemButton.Click
        EnableItemForm(False)
        statusToolStripLabel.Text = "Updating Item"
        CharClient.UpdateItemAsync(_token, _currentItem.ToXElement.ToString)
    End Sub

    ''' <summary>
    ''' On failure the status label keeps its "Updating Item" text, because only the success branch
    ''' clears it.
    ''' </summary>
    Private Sub CharClient_UpdateItemCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.UpdateItemCompletedEventArgs) Handles CharClient.UpdateItemCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            EnableItemForm(True)
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Add Item Failed")
        Else
            EnableItemForm(True)
            statusToolStripLabel.Text = ""
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Item rows carry the ID as row text. A selected row is guaranteed by
    ''' itemsContextMenuStrip_Opening cancelling the menu when none is selected.
    ''' </summary>
    Private Sub DeleteItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItemToolStripMenuItem.Click
        Dim strItemId = itemsListView.SelectedItems(0).Text
        Dim itemId As Integer

        If Not Integer.TryParse(strItemId, itemId) Then
            MessageBox.Show("Item ID " & strItemId & " is invalid", "Failed to delete Item", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else
            EnableItemForm(False)
            statusToolStripLabel.Text = "Deleting Item"
            CharClient.DeleteItemAsync(_token, itemId)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list only after a successful delete. On failure the controls are re-enabled and
    ''' the list is left as it was.
    ''' </summary>
    Private Sub CharClient_DeleteItemCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.DeleteItemCompletedEventArgs) Handles CharClient.DeleteItemCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Delete Item Failed")
            EnableItemForm(True)
        Else
            EnableItemForm(True)
            statusToolStripLabel.Text = ""
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Copies every field of _currentItem into the controls, turning stored IDs into names through
    ''' the three lookup tables, so those tables must already hold the item's type, skill and
    ''' charges-item IDs. Setting the controls can raise their change handlers, which write the same
    ''' values back. Each numeric value must lie within its box's Minimum and Maximum, or setting
    ''' Value throws.
    ''' </summary>
    Private Sub RefreshItemDetails()
        itemNameTextBox.Text = _currentItem.Name
        itemDescriptionTextBox.Text = _currentItem.Description
        ' The tables are keyed by ID text, so the integer ID is converted with ToString: type ID 3
        ' is looked up under "3".
        itemTypeComboBox.Text = _itemTypeHashTable(_currentItem.ItemTypeID.ToString)
        itemIconComboBox.Text = _currentItem.IconImageName
        itemImageComboBox.Text = _currentItem.DescriptiveImageName
        requiredSkillComboBox.Text = _skillTable(_currentItem.RequiredSkillID.ToString)
        itemDamageDiceTextBox.Text = _currentItem.DamageDice.ToString
        itemHealingDiceTextBox.Text = _currentItem.HealDice.ToString
        itemKeyNumberNumericBox.Value = _currentItem.KeyNumber
        itemDefenceValueNumberBox.Value = _currentItem.DefenceValue
        numChargesNumbericBox.Value = _currentItem.NumberOfCharges
        chargesItemComboBox.Text = _itemsTable(_currentItem.ChargesItemID.ToString)
        CheckValidItem()
    End Sub

    ''' <summary>
    ''' Item rows show the ID first, so the label reads the name from SubItems(1).
    ''' </summary>
    Private Sub itemsContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles itemsContextMenuStrip.Opening
        If itemsListView.SelectedItems.Count = 0 Then
            e.Cancel = True
        Else
            DeleteItemToolStripMenuItem.Text = "Delete " & itemsListView.SelectedItems(0).SubItems(1).Text
        End If
    End Sub

    ''' <summary>
    ''' Like races, a selected item is fetched in full from the service, because its row only holds
    ''' the ID and name.
    ''' </summary>
    Private Sub itemsListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemsListView.SelectedIndexChanged
        If itemsListView.SelectedItems.Count > 0 Then
            Dim selectedItem As ListViewItem = itemsListView.SelectedItems(0)
            Dim stritemid As String = selectedItem.Text
            Dim itemid As Integer

            If Not Integer.TryParse(stritemid, itemid) Then
                MessageBox.Show("Item ID " & selectedItem.Text & " Is not a valid number", "Error Getting Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            EnableItemForm(False)
            statusToolStripLabel.Text = "Getting Item " & selectedItem.SubItems(0).Text & " ..."
            CharClient.GetItemAsync(_token, itemid)
        End If
    End Sub

    ''' <summary>
    ''' Controls are re-enabled only when the item loads. On error the status is cleared, but the
    ''' buttons stay as the request left them.
    ''' </summary>
    Private Sub CharClient_GetItemCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.GetItemCompletedEventArgs) Handles CharClient.GetItemCompleted
        statusToolStripLabel.Text = ""

        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' LoadXML fills the existing _currentItem, and RefreshItemDetails then shows it and
            ' re-checks the buttons.
            _currentItem.LoadXML(e.Result)
            EnableItemForm(True)
            RefreshItemDetails()
        End If
    End Sub

    ''' <summary>
    ''' When enabling, CheckValidItem then narrows the buttons to what the current item allows. The
    ''' items list itself is not touched.
    ''' </summary>
    Private Sub EnableItemForm(ByVal enabled As Boolean)
        newItemButton.Enabled = enabled
        updateItemButton.Enabled = enabled

        If enabled Then
            CheckValidItem()
        End If
    End Sub

#End Region

#Region "Class Handling"

    ''' <summary>
    ''' Same single-request guard as the other loaders, set here before the call is started.
    ''' </summary>
    Private Sub LoadClasses()
        If Not _loadingClasses Then
            statusToolStripLabel.Text = "Getting Classes"
            EnableClassForm(False)
            _loadingClasses = True
            CharClient.GetClassesAsync(_token)


        End If
    End Sub

#End Region

End Class
