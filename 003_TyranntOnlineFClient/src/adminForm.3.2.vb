' Runs the race, skill and item pages of the admin form against an asynchronous character service
' reached through CharClient. Each action disables the page's controls, sets the status label and
' starts an ...Async call with _token. The matching Completed handler shows a message box on
' failure, re-enables the controls and usually reloads the page's list. List replies are XML
' strings parsed with LINQ to XML into list views and into paired id-to-name and name-to-id
' tables, which the item page's combo boxes use to translate between shown names and stored IDs.
' Edits go into the shared _currentRace, _currentSkill and _currentItem objects, and the
' CheckValid methods switch the New and Update buttons from their state.
Imports System.ComponentModel
Imports TyranntOnlineFClient.TyranntOnlineCharacterService
Imports TyranntEngine


Partial Public Class adminForm
    Inherits System.Windows.Forms.Form

#Region "Form Variables"

#End Region

#Region "Controls"
#End Region

#Region "Races Page"
    Private Sub CharClient_GetRacesCompleted(ByVal sender As Object, ByVal e As GetRacesCompletedEventArgs) Handles CharClient.GetRacesCompleted
        ' A failed call or a reply containing "[#]" is an error message rather than XML.
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            ' Shows the exception text when the call itself failed, otherwise the server's own
            ' error string.
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Races", MessageBoxButtons.OK, MessageBoxIcon.Error)
            statusToolStripLabel.Text = ""
            racesListView.Enabled = True
            raceDetailsGroupBox.Enabled = True
            ' Clearing the flag on failure lets a later load request start again instead of being
            ' ignored as already in progress.
            _loadingRaces = False
            Return
        End If
        ' The old rows are dropped only once a usable reply has arrived, so a failed reload leaves
        ' the previous list on screen.
        racesListView.Items.Clear()
        Dim raceEnum As IEnumerable(Of XElement)
        Dim raceReader As IO.StringReader
        Dim masterElement As XElement
        ' The service returns the list as an XML string.
        raceReader = New IO.StringReader(e.Result)
        masterElement = XElement.Load(raceReader)
        ' Descendants finds race elements at any depth under the root. For example, <races><race
        ' id="3"><name>Elf</name></race></races> yields a row whose first column is "3" and whose
        ' second is "Elf".
        raceEnum = masterElement.Descendants(XName.Get("race", ""))
        For Each xElem As XElement In raceEnum
            Dim newItem As New ListViewItem
            ' Column 0 holds the race ID, which the delete handler reads back and parses as an
            ' integer.
            newItem.Text = xElem.@id
            newItem.SubItems.Add(xElem.<name>.Value)
            racesListView.Items.Add(newItem)
        Next
        statusToolStripLabel.Text = ""
        racesListView.Enabled = True
        raceDetailsGroupBox.Enabled = True
        ' Re-evaluates the buttons because the list reload may follow an add, update or delete of
        ' the current race.
        CheckValidRace()
    End Sub

    Private Sub CheckValidRace()
        ' New is offered whenever the race passes its own validity check. Update also needs a
        ' stored ID, and -1 is treated as "not yet saved", so an unsaved race can only be added.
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

    Private Sub raceUpdateButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles raceUpdateButton.Click
        raceDetailsGroupBox.Enabled = False
        statusToolStripLabel.Text = "Updating Race"
        ' The whole race is sent as serialized XML text rather than as separate fields.
        CharClient.UpdateRaceAsync(_token, _currentRace.ToXElement.ToString)
    End Sub

    Private Sub CharClient_UpdateRaceCompleted(ByVal sender As Object, ByVal e As UpdateRaceCompletedEventArgs) Handles CharClient.UpdateRaceCompleted
        ' These calls report success with an empty string. Any other text is an error message from
        ' the server.
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Add Race Failed")
        End If
        newRaceButton.Enabled = True
        statusToolStripLabel.Text = ""
        ' The list is reloaded whether or not the update succeeded, so it reflects what the server
        ' now holds.
        LoadRaces()
    End Sub

    Private Sub raceClearButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles raceClearButton.Click
        ' Replacing the object, rather than clearing its fields, discards the current selection's
        ' ID along with its values.
        _currentRace = New CharacterRace
        RefreshRaceDetails()
    End Sub

    Private Sub DeleteRaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRaceToolStripMenuItem.Click
        ' Indexing item 0 is possible because the context menu refuses to open when nothing is
        ' selected.
        Dim raceID As String = racesListView.SelectedItems(0).Text
        Dim intRace As Integer
        If Not Integer.TryParse(raceID, intRace) Then
            MessageBox.Show("Race ID " & raceID & " is invalid", "Failed to delete Race", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            racesListView.Enabled = False
            raceDetailsGroupBox.Enabled = False
            ' The list and details stay disabled until the delete completes, so no second delete
            ' or edit can start meanwhile.
            CharClient.DeleteRaceAsync(_token, intRace)
        End If
    End Sub

    Private Sub CharClient_DeleteRaceCompleted(ByVal sender As Object, ByVal e As DeleteRaceCompletedEventArgs) Handles CharClient.DeleteRaceCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Delete Race Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        racesListView.Enabled = True
        raceDetailsGroupBox.Enabled = True
        LoadRaces()
    End Sub

    Private Sub racesContextMenuStrip_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles racesContextMenuStrip.Opening
        ' Cancelling here keeps the Delete command unreachable without a selection, which the
        ' delete handler relies on.
        If racesListView.SelectedItems.Count = 0 Then e.Cancel = True
    End Sub
#End Region

#Region "Skills Page"
    Private Sub skillNameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skillNameTextBox.TextChanged
        ' Each keystroke is copied straight into _currentSkill, so the buttons track validity
        ' while typing.
        _currentSkill.Name = skillNameTextBox.Text
        CheckValidSkill()
    End Sub

    Private Sub skillDescriptionTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skillDescriptionTextBox.TextChanged
        _currentSkill.Description = skillDescriptionTextBox.Text
        CheckValidSkill()
    End Sub

    Private Sub CheckValidSkill()
        If _currentSkill.IsValid Then
            newSkillButton.Enabled = True
            ' As for races, an ID of -1 marks a skill that has never been saved, so only New is
            ' offered for it.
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

    Private Sub LoadSkills()
        ' The flag stops a second GetSkills request while one is outstanding. It is cleared by the
        ' completed handler on both its success and failure paths.
        If _loadingSkills = False Then
            statusToolStripLabel.Text = "Getting Skills"
            skillsGroupBox.Enabled = False
            CharClient.GetSkillsAsync(_token)
            _loadingSkills = True
        End If
    End Sub

    Private Sub CharClient_GetSkillsCompleted(ByVal sender As Object, ByVal e As GetSkillsCompletedEventArgs) Handles CharClient.GetSkillsCompleted
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Skills", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Unlike the races page, the skills group box stays disabled after a failed load.
            _loadingSkills = False
            Return
        End If
        skillsListView.Items.Clear()
        Dim skillEnum As IEnumerable(Of XElement)
        Dim skillReader As IO.StringReader
        Dim masterElement As XElement
        skillReader = New IO.StringReader(e.Result)
        masterElement = XElement.Load(skillReader)
        skillEnum = masterElement.Descendants(XName.Get("skill", ""))
        ' The required-skill combo and both lookup tables for the item page are rebuilt from the
        ' same reply, so they always match the skills list.
        requiredSkillComboBox.Items.Clear()
        _itemRequiredSkillTable.Clear()
        _itemRequiresSkillValueTable.Clear()
        For Each xElem As XElement In skillEnum
            Dim newItem As New ListViewItem
            newItem.Text = xElem.<name>.Value
            requiredSkillComboBox.Items.Add(newItem.Text)
            ' Maps id to name, which RefreshItemDetails uses to show an item's required skill by
            ' name.
            _itemRequiredSkillTable.Add(xElem.@id, xElem.<name>.Value)
            ' Maps name to id, which the required-skill combo uses to turn a chosen name back into
            ' an ID. This relies on skill names being unique.
            _itemRequiresSkillValueTable.Add(xElem.<name>.Value, xElem.@id)
            ' Columns are name, description, then ID. This is why the delete and selection
            ' handlers read the ID from SubItems(2).
            newItem.SubItems.Add(xElem.<desc>.Value)
            newItem.SubItems.Add(xElem.@id)
            skillsListView.Items.Add(newItem)
        Next
        statusToolStripLabel.Text = ""
        skillsGroupBox.Enabled = True
        CheckValidSkill()
        _loadingSkills = False
    End Sub

    Private Sub newSkillButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles newSkillButton.Click
        ' Both buttons are disabled to stop a repeat click while the add is in flight. The
        ' completed handler re-evaluates them.
        newSkillButton.Enabled = False
        updateSkillButton.Enabled = False
        statusToolStripLabel.Text = "Adding New Skill"
        ' Only name and description are sent, because a new skill has no ID yet.
        CharClient.AddSkillAsync(_token, _currentSkill.Name, _currentSkill.Description)
    End Sub

    Private Sub CharClient_AddSkillCompleted(ByVal sender As Object, ByVal e As AddSkillCompletedEventArgs) Handles CharClient.AddSkillCompleted
        ' Restores the buttons disabled by the click handler before any message box appears.
        CheckValidSkill()
        statusToolStripLabel.Text = ""
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Add Skill Failed")
        Else
            ' The list is reloaded only after a successful add, which also brings back the new
            ' skill's server-assigned ID.
            LoadSkills()
        End If
    End Sub

    Private Sub updateSkillButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles updateSkillButton.Click
        skillsGroupBox.Enabled = False
        statusToolStripLabel.Text = "Updating Skill"
        CharClient.UpdateSkillAsync(_token, _currentSkill.ID, _currentSkill.Name, _currentSkill.Description)
    End Sub

    Private Sub CharClient_UpdateSkillCompleted(ByVal sender As Object, ByVal e As UpdateSkillCompletedEventArgs) Handles CharClient.UpdateSkillCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Update Skill Failed")
        End If
        skillsGroupBox.Enabled = True
        statusToolStripLabel.Text = ""
        ' Reloading on both paths discards any local edits that the server rejected.
        LoadSkills()
    End Sub

    Private Sub DeleteSkillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSkillToolStripMenuItem.Click
        ' Reads the ID from the third column, because column 0 of the skills list holds the name.
        Dim skillIDStr As String = skillsListView.SelectedItems(0).SubItems(2).Text
        Dim skillID As Integer
        If Not Integer.TryParse(skillIDStr, skillID) Then
            MessageBox.Show("Skill ID " & skillIDStr & " is invalid", "Failed to delete skill", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            skillsGroupBox.Enabled = False
            CharClient.DeleteSkillAsync(_token, skillID)
        End If
    End Sub

    Private Sub CharClient_DeleteSkillCompleted(ByVal sender As Object, ByVal e As DeleteSkillCompletedEventArgs) Handles CharClient.DeleteSkillCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Delete Skill Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        skillsGroupBox.Enabled = True
        LoadSkills()
    End Sub

    ''' <summary>
    ''' SelectedIndexChanged also fires when the selection is cleared, so the count check skips that
    ''' case.
    ''' </summary>
    Private Sub skillsListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skillsListView.SelectedIndexChanged
        If skillsListView.SelectedItems.Count > 0 Then
            Dim skillItem As ListViewItem = skillsListView.SelectedItems(0)
            Dim id As Integer
            If Not Integer.TryParse(skillItem.SubItems(2).Text, id) Then
                MessageBox.Show("Skill ID " & skillItem.Text & " Is not a valid number", "Error Selecting Race", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            ' The skill is rebuilt from the list row itself, with no server call, unlike the items
            ' page which fetches the full item.
            _currentSkill.ID = id
            _currentSkill.Name = skillItem.Text
            _currentSkill.Description = skillItem.SubItems(1).Text
            ' Writing to the text boxes raises their TextChanged handlers, which copy the same
            ' values back into _currentSkill.
            RefreshSkillDetails()
        End If
    End Sub

    Private Sub skillsContextMenuStrip_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles skillsContextMenuStrip.Opening
        If skillsListView.SelectedItems.Count = 0 Then e.Cancel = True
    End Sub

    Private Sub RefreshSkillDetails()
        skillNameTextBox.Text = _currentSkill.Name
        skillDescriptionTextBox.Text = _currentSkill.Description
        CheckValidSkill()
    End Sub
#End Region

#Region "Items Page"
    Private Sub LoadItems()
        ' Same single-request guard as LoadSkills. It is cleared in the items completed handler.
        If _loadingItems = False Then
            statusToolStripLabel.Text = "Getting Items"
            itemsGroupBox.Enabled = False
            CharClient.GetItemsAsync(_token)
            _loadingItems = True
        End If
    End Sub

    Private Sub LoadItemTypes()
        If _loadingItemTypes = False Then
            statusToolStripLabel.Text = "Getting Item Types"
            ' Item types and items share itemsGroupBox, so whichever reply arrives first
            ' re-enables it, even if the other is still pending.
            itemsGroupBox.Enabled = False
            CharClient.GetItemTypesAsync(_token)
            _loadingItemTypes = True
        End If
    End Sub

    Private Sub CharClient_GetItemsCompleted(ByVal sender As Object, ByVal e As GetItemsCompletedEventArgs) Handles CharClient.GetItemsCompleted
        ' As for skills, an error clears the flag so the load can be retried.
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Items", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _loadingItems = False
            Return
        End If
        itemsListView.Items.Clear()
        Dim itemEnum As IEnumerable(Of XElement)
        Dim itemReader As IO.StringReader
        Dim masterElement As XElement
        itemReader = New IO.StringReader(e.Result)
        masterElement = XElement.Load(itemReader)
        ' Items are listed as ID in column 0 and name in column 1. The selection and delete
        ' handlers parse column 0.
        itemEnum = masterElement.Descendants(XName.Get("item", ""))
        _itemsTable.Clear()
        _itemsValueTable.Clear()
        chargesItemComboBox.Items.Clear()
        For Each xElem As XElement In itemEnum
            Dim newItem As New ListViewItem
            newItem.Text = xElem.@id
            ' Fills the id-to-name table used to show the charges item, and the name-to-id table
            ' used when a name is picked in chargesItemComboBox.
            _itemsTable.Add(newItem.Text, xElem.<name>.Value)
            _itemsValueTable.Add(xElem.<name>.Value, newItem.Text)
            chargesItemComboBox.Items.Add(xElem.<name>.Value)
            newItem.SubItems.Add(xElem.<name>.Value)

            itemsListView.Items.Add(newItem)
        Next
        statusToolStripLabel.Text = ""
        itemsGroupBox.Enabled = True
        ' Re-evaluates the buttons because the reload may follow an add, update or delete.
        CheckValidItem()
        _loadingItems = False
    End Sub

    Private Sub CharClient_GetItemTypesCompleted(ByVal sender As Object, ByVal e As GetItemTypesCompletedEventArgs) Handles CharClient.GetItemTypesCompleted
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Item Types", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _loadingItemTypes = False
            Return
        End If
        itemTypeComboBox.Items.Clear()
        Dim itemEnum As IEnumerable(Of XElement)
        Dim itemTypeReader As IO.StringReader
        Dim masterElement As XElement
        itemTypeReader = New IO.StringReader(e.Result)
        masterElement = XElement.Load(itemTypeReader)
        itemEnum = masterElement.Descendants(XName.Get("itemType", ""))
        _itemTypeHashTable.Clear()
        _itemTypeValueHashTable.Clear()
        For Each xElem As XElement In itemEnum
            Dim newString As String = xElem.<name>.Value
            itemTypeComboBox.Items.Add(newString)
            ' Stored by id for RefreshItemDetails and by name for the type combo box. This relies
            ' on type names being unique.
            _itemTypeHashTable.Add(xElem.@id, newString)
            _itemTypeValueHashTable.Add(newString, xElem.@id)
        Next
        statusToolStripLabel.Text = ""
        itemsGroupBox.Enabled = True
        CheckValidItem()
        _loadingItemTypes = False
    End Sub

    Private Sub CheckValidItem()
        If _currentItem.IsValid Then
            newItemButton.Enabled = True
            ' An ID of -1 marks an item not yet stored, so only New is enabled for it.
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

    Private Sub itemNameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemNameTextBox.TextChanged
        _currentItem.Name = itemNameTextBox.Text
        CheckValidItem()
    End Sub

    Private Sub itemDescriptionTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemDescriptionTextBox.TextChanged
        _currentItem.Description = itemDescriptionTextBox.Text
        CheckValidItem()
    End Sub

    Private Sub itemIconComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemIconComboBox.SelectedIndexChanged
        _currentItem.IconImageName = itemIconComboBox.Text
        ' An empty name clears the preview instead of trying to load a file.
        If _currentItem.IconImageName = "" Then
            itemIconPictureBox.Image = Nothing
        Else
            ' The relative path is resolved against the process's current directory, so images are
            ' expected under a media folder there.
            itemIconPictureBox.Load("./media/" & _currentItem.IconImageName)
        End If
    End Sub

    Private Sub itemImageComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemImageComboBox.SelectedIndexChanged
        _currentItem.DescriptiveImageName = itemImageComboBox.Text
        If _currentItem.DescriptiveImageName = "" Then
            itemPictureBox.Image = Nothing
        Else
            itemPictureBox.Load("./media/" & _currentItem.DescriptiveImageName)
        End If
    End Sub

    Private Sub itemDamageDiceButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemDamageDiceButton.Click
        ' The current dice are handed to the dialog and read back after it closes, whatever button
        ' closed it.
        Dim diceForm As New dlgDiceForumla
        diceForm.Dice = _currentItem.DamageDice
        diceForm.ShowDialog()
        _currentItem.DamageDice = diceForm.Dice
        ' The dialog is disposed explicitly because ShowDialog leaves a modal form undisposed
        ' after it is closed.
        diceForm.Dispose()
        diceForm = Nothing
        ' Refreshing rewrites the dice text boxes from the updated dice.
        RefreshItemDetails()
    End Sub

    Private Sub itemHealingDiceButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemHealingDiceButton.Click
        Dim diceForm As New dlgDiceForumla
        diceForm.Dice = _currentItem.HealDice
        diceForm.ShowDialog()
        _currentItem.HealDice = diceForm.Dice
        diceForm.Dispose()
        diceForm = Nothing
        RefreshItemDetails()
    End Sub

    Private Sub itemDamageDiceTextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemDamageDiceTextBox.LostFocus
        ' The text is parsed only when the box loses focus, not per keystroke, so partly typed
        ' formulas are not parsed.
        _currentItem.DamageDice.FromString = itemDamageDiceTextBox.Text
        ' The refresh writes back the dice's own ToString form, so the box shows how the text was
        ' understood.
        RefreshItemDetails()
    End Sub

    Private Sub itemHealingDiceTextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemHealingDiceTextBox.LostFocus
        _currentItem.HealDice.FromString = itemHealingDiceTextBox.Text
        RefreshItemDetails()
    End Sub

    Private Sub itemTypeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemTypeComboBox.SelectedIndexChanged
        ' The shown type name is turned back into its ID through the name-to-id table filled by
        ' the item-types load.
        Dim itemTypeStr As String = _itemTypeValueHashTable.Item(itemTypeComboBox.Text)
        Dim itemType As Integer
        ' If the stored ID does not parse as an integer, the item keeps its previous type.
        If Integer.TryParse(itemTypeStr, itemType) Then _currentItem.ItemTypeID = itemType
        RefreshItemDetails()
    End Sub

    Private Sub requiredSkillComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles requiredSkillComboBox.SelectedIndexChanged
        Dim skillID As String = _itemRequiresSkillValueTable.Item(requiredSkillComboBox.Text)
        Dim requiredSkillID As Integer
        ' Same name-to-ID translation as the type combo, using the table built from the skills
        ' reply.
        If Integer.TryParse(skillID, requiredSkillID) Then _currentItem.RquiredSkillID = requiredSkillID
        RefreshItemDetails()
    End Sub

    Private Sub chargesItemComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chargesItemComboBox.SelectedIndexChanged
        Dim itemIDStr As String = _itemsValueTable.Item(chargesItemComboBox.Text)
        Dim itemID As Integer
        ' The chosen item name is mapped back to its ID through the table built when the items
        ' list loaded.
        If Integer.TryParse(itemIDStr, itemID) Then _currentItem.ChargesItemID = itemID
        RefreshItemDetails()
    End Sub

    Private Sub itemKeyNumberNumericBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemKeyNumberNumericBox.ValueChanged
        ' Convert.ToInt32 on a Decimal rounds to the nearest even integer at halves, so 2.5 would
        ' give 2. With whole-number boxes the value is unchanged.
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

    Private Sub newItemButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newItemButton.Click
        statusToolStripLabel.Text = "Adding Item"
        itemsGroupBox.Enabled = False
        ' The complete item is sent as XML text, including its current ID.
        CharClient.AddItemAsync(_token, _currentItem.ToXElement.ToString)
    End Sub

    Private Sub CharClient_AddItemCompleted(ByVal sender As Object, ByVal e As AddItemCompletedEventArgs) Handles CharClient.AddItemCompleted
        statusToolStripLabel.Text = ""
        ' The group box is re-enabled before the result is checked, so the form is usable whether
        ' or not the add succeeded.
        itemsGroupBox.Enabled = True
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Add Item Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Only a successful add reloads the list, which brings in the new row.
            LoadItems()
        End If
    End Sub

    Private Sub updateItemButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateItemButton.Click
        itemsGroupBox.Enabled = False
        statusToolStripLabel.Text = "Updating Item"
        CharClient.UpdateItemAsync(_token, _currentItem.ToXElement.ToString)
    End Sub

    Private Sub CharClient_UpdateItemCompleted(ByVal sender As Object, ByVal e As UpdateItemCompletedEventArgs) Handles CharClient.UpdateItemCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Add Item Failed")
            itemsGroupBox.Enabled = True
            statusToolStripLabel.Text = ""
        Else
            ' Controls are re-enabled on either path; the list is reloaded only on success.
            itemsGroupBox.Enabled = True
            statusToolStripLabel.Text = ""
            LoadItems()
        End If
    End Sub

    Private Sub DeleteItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItemToolStripMenuItem.Click
        ' Column 0 of the items list is the ID, which is parsed before the delete is sent.
        Dim itemID As String = itemsListView.SelectedItems(0).Text
        Dim intID As Integer
        If Not Integer.TryParse(itemID, intID) Then
            MessageBox.Show("Item ID " & itemID & " is invalid", "Failed to delete Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            itemsGroupBox.Enabled = False
            statusToolStripLabel.Text = "Deleting Item"
            CharClient.DeleteItemAsync(_token, intID)
        End If
    End Sub

    Private Sub CharClient_DeleteItemCompleted(ByVal sender As Object, ByVal e As DeleteItemCompletedEventArgs) Handles CharClient.DeleteItemCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Delete Item Failed")
            itemsGroupBox.Enabled = True
            statusToolStripLabel.Text = ""
        Else
            ' Controls are re-enabled on either path; the list is reloaded only on success.
            itemsGroupBox.Enabled = True
            statusToolStripLabel.Text = ""
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Every item control is written from _currentItem. The type, skill and charges lookups need
    ''' the item types, skills and items to have been loaded, so their tables hold the referenced
    ''' IDs.
    ''' </summary>
    Private Sub RefreshItemDetails()
        itemNameTextBox.Text = _currentItem.Name
        itemDescriptionTextBox.Text = _currentItem.Description
        ' IDs are stored as strings in the tables, so the integer ID is converted with ToString
        ' before the lookup.
        itemTypeComboBox.Text = _itemTypeHashTable.Item(_currentItem.ItemTypeID.ToString)
        itemIconComboBox.Text = _currentItem.IconImageName
        itemImageComboBox.Text = _currentItem.DescriptiveImageName
        requiredSkillComboBox.Text = _itemRequiredSkillTable.Item(_currentItem.RquiredSkillID.ToString)
        itemDamageDiceTextBox.Text = _currentItem.DamageDice.ToString
        itemHealingDiceTextBox.Text = _currentItem.HealDice.ToString
        ' A NumericUpDown throws if Value is set outside its Minimum and Maximum, so stored
        ' numbers must fit the boxes' ranges.
        itemKeyNumberNumericBox.Value = _currentItem.KeyNumber
        itemDefenceValueNumberBox.Value = _currentItem.DefenceValue
        numChargesNumbericBox.Value = _currentItem.NumberOfCharges
        chargesItemComboBox.Text = _itemsTable.Item(_currentItem.ChargesItemID.ToString)
        ' Setting these controls may raise their change handlers, which write the same values back
        ' into _currentItem before this final validity check.
        CheckValidItem()
    End Sub

    Private Sub itemsListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemsListView.SelectedIndexChanged
        If itemsListView.SelectedItems.Count > 0 Then
            Dim itemListItem As ListViewItem = itemsListView.SelectedItems(0)
            Dim id As Integer
            ' Column 0 is the ID, which is needed to fetch the full item from the server.
            If Not Integer.TryParse(itemListItem.Text, id) Then
                MessageBox.Show("Item ID " & itemListItem.Text & " Is not a valid number", "Error Getting Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                itemsGroupBox.Enabled = False
                ' SubItems(0) is the row's own text, the ID, so the label reads, for example,
                ' "Getting Item 7 ...".
                statusToolStripLabel.Text = "Getting Item " & itemListItem.SubItems(0).Text & " ..."
                CharClient.GetItemAsync(_token, id)
            End If
        End If
    End Sub

    Private Sub CharClient_GetItemCompleted(ByVal sender As Object, ByVal e As GetItemCompletedEventArgs) Handles CharClient.GetItemCompleted
        ' Controls are re-enabled before the result is checked, so a failed fetch still leaves the
        ' page usable.
        itemsGroupBox.Enabled = True
        statusToolStripLabel.Text = ""
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' The full item from the server replaces the fields of _currentItem, and the refresh then
        ' shows them in every control.
        _currentItem.LoadXML(e.Result)
        RefreshItemDetails()
    End Sub
#End Region
End Class
