' Provides the admin screens for editing character classes and guilds through the asynchronous
' character service client CharClient. Each edit runs the same loop: a button or list selection
' disables the tab's New and Update buttons and starts an Async call with _token, and the matching
' Completed handler shows any error, re-enables the form, and then either reloads the list or
' refreshes the detail controls. Control edits write straight into the shared _currentClass or
' _currentGuild object. That object is serialised with ToXElement for add and update, and refilled
' by LoadXML after a fetch. Loading the classes also fills the id/name lookup tables and the guild
' tab's initial-class combo, which the guild tab reads.
Partial Public Class adminForm
    Inherits System.Windows.Forms.Form

#Region " Class Tab "

    Private Sub CharClient_GetClassesCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetClassesCompletedEventArgs) Handles CharClient.GetClassesCompleted
        ' A failed call, or a result containing [#], is treated as an error message.
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Classes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _loadingClasses = False
            EnableClassForm(True)
            Return
        End If

        ' Both lists are cleared before parsing, so a successful but empty result leaves them
        ' empty. The lookup tables are cleared only inside the branch below, so on an empty result
        ' they keep their previous entries.
        classesListView.Items.Clear()
        guildInitialClassComboBox.Items.Clear()

        If Not e.Result = "" Then
            Dim srcClasses As New IO.StringReader(e.Result)
            Dim xEl As XElement = XElement.Load(srcClasses)
            ' Descendants matches class elements at any depth under the root, not only its direct
            ' children.
            Dim classes = xEl.Descendants(XName.Get("class"))

            _classTable.Clear()
            _classValueTable.Clear()

            For Each c As XElement In classes
                Dim lvi As New ListViewItem
                Dim id As String
                Dim name As String = c.<name>.Value
                Dim desc As String = c.<desc>.Value
                id = c.@id

                lvi.Text = id
                ' The two tables map in opposite directions. For a class with id "3" named
                ' "Warrior", _classTable("3") gives "Warrior" for display, and
                ' _classValueTable("Warrior") gives "3" for turning a combo choice back into an
                ' id.
                _classTable.Add(id, name)
                _classValueTable.Add(name, id)
                lvi.SubItems.Add(name)
                lvi.SubItems.Add(desc)
                classesListView.Items.Add(lvi)

                ' The guild combo holds names only, and
                ' guildInitialClassComboBox_SelectedIndexChanged maps the chosen name back through
                ' _classValueTable.
                guildInitialClassComboBox.Items.Add(name)
            Next
        End If

        statusToolStripLabel.Text = ""
        EnableClassForm(True)
        ' The flag is cleared on both the failure and success paths, mirroring _loadingGuilds,
        ' which LoadGuilds checks before starting a fetch.
        _loadingClasses = False
    End Sub

    ''' <summary>
    ''' Every detail control writes its value into _currentClass as it changes and then re-evaluates
    ''' the button state. RefreshClassDetails also triggers these handlers when it sets the
    ''' controls, writing the same values back.
    ''' </summary>
    Private Sub classNameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles classNameTextBox.TextChanged
        _currentClass.Name = classNameTextBox.Text
        CheckValidClass()
    End Sub

    Private Sub classDescriptionTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles classDescriptionTextBox.TextChanged
        _currentClass.Description = classDescriptionTextBox.Text
        CheckValidClass()
    End Sub

    Private Sub classMinStrNumberBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles classMinStrNumberBox.ValueChanged
        ' Convert.ToInt32 on the Decimal value rounds to the nearest integer, with halves going to
        ' the even neighbour: 2.5 becomes 2 and 3.5 becomes 4.
        _currentClass.MinimumStrength = Convert.ToInt32(classMinStrNumberBox.Value)
        CheckValidClass()
    End Sub

    Private Sub classMinDexNumberBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles classMinDexNumberBox.ValueChanged
        _currentClass.MinimumDexterity = Convert.ToInt32(classMinDexNumberBox.Value)
        CheckValidClass()
    End Sub

    Private Sub classMinIntNumberBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles classMinIntNumberBox.ValueChanged
        _currentClass.MinimumIntelligence = Convert.ToInt32(classMinIntNumberBox.Value)
        CheckValidClass()
    End Sub

    Private Sub addClassSkillButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addClassSkillButton.Click
        Dim skillName = classSkillComboBox.Text
        If Not skillName = "" Then
            Dim skillID As Integer
            ' The combo shows names, so the name is turned into an id through _skillValueTable. If
            ' the text has no id, TryParse fails and nothing is added.
            If Integer.TryParse(CStr(_skillValueTable(skillName)), skillID) Then
                _currentClass.Skills.Add(skillID)
            End If
        End If
        ' This runs even when nothing was added, so the skills and items lists are rebuilt from
        ' _currentClass every time.
        RefreshClassDetails()
    End Sub

    Private Sub classAddItemButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles classAddItemButton.Click
        Dim itemName = classInitialItemsComboBox.Text
        If Not itemName = "" Then
            Dim itemID As Integer
            If Integer.TryParse(CStr(_itemsValueTable(itemName)), itemID) Then
                _currentClass.Items.Add(itemID)
            End If
        End If
        RefreshClassDetails()
    End Sub

    Private Sub newClassButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newClassButton.Click
        EnableClassForm(False)
        ' Both buttons stay disabled until AddClassCompleted re-enables them, which keeps a second
        ' submit from going out while this one is pending.
        CharClient.AddClassAsync(_token, _currentClass.ToXElement.ToString)
    End Sub

    Private Sub CharClient_AddClassCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.AddClassCompletedEventArgs) Handles CharClient.AddClassCompleted
        ' For add, update and delete, an empty result means success and any other text is the
        ' error message. The get calls instead mark errors with [#].
        If e.Error IsNot Nothing OrElse Not e.Result = "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Add Class Failed")
        End If
        statusToolStripLabel.Text = ""
        EnableClassForm(True)
        ' The list is reloaded whether or not the call failed, so it always shows the service's
        ' current set.
        LoadClasses()
    End Sub

    Private Sub updateClassButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateClassButton.Click
        EnableClassForm(False)
        CharClient.UpdateClassAsync(_token, _currentClass.ToXElement.ToString)
    End Sub

    Private Sub CharClient_UpdateClassCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.UpdateClassCompletedEventArgs) Handles CharClient.UpdateClassCompleted
        If e.Error IsNot Nothing OrElse Not e.Result = "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Update Class Failed")
        End If
        statusToolStripLabel.Text = ""
        EnableClassForm(True)
        LoadClasses()
    End Sub

    Private Sub DeleteClassToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteClassToolStripMenuItem.Click
        ' SelectedItems(0) exists here because the context menu's Opening handler cancels the menu
        ' when no row is selected. The row's Text is the id column.
        Dim classIDString = classesListView.SelectedItems(0).Text
        Dim classID As Integer
        If Not Integer.TryParse(classIDString, classID) Then
            MessageBox.Show("Class ID " & classIDString & " is invalid", "Failed to delete class", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        EnableClassForm(False)
        statusToolStripLabel.Text = "Deleting Class"
        ' The buttons stay disabled and the status text stays set until DeleteClassCompleted
        ' clears them.
        CharClient.DeleteClassAsync(_token, classID)
    End Sub

    Private Sub CharClient_DeleteClassCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.DeleteClassCompletedEventArgs) Handles CharClient.DeleteClassCompleted
        If e.Error IsNot Nothing OrElse Not e.Result = "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Delete Class Failed")
        End If
        statusToolStripLabel.Text = ""
        EnableClassForm(True)
        LoadClasses()
    End Sub

    Private Sub clearClassButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clearClassButton.Click
        ' A fresh object replaces the edited one. RefreshClassDetails then resets the controls,
        ' and CheckValidClass decides which buttons the blank class allows.
        _currentClass = New TyranntEngine.CharacterClass
        RefreshClassDetails()
    End Sub

    Private Sub classesContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles classesContextMenuStrip.Opening
        If classesListView.SelectedItems.Count = 0 Then
            e.Cancel = True
            Return
        End If

        ' SubItems(1) is the name column added when the list was filled, so the menu names the
        ' class it will delete.
        DeleteClassToolStripMenuItem.Text = "Delete " & classesListView.SelectedItems(0).SubItems(1).Text
    End Sub

    Private Sub classesListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles classesListView.SelectedIndexChanged
        If classesListView.SelectedItems.Count > 0 Then
            Dim lvi = classesListView.SelectedItems(0)
            Dim classID As Integer
            If Not Integer.TryParse(lvi.Text, classID) Then
                MessageBox.Show("Class ID " & lvi.Text & " Is not a valid number", "Error Selecting Class", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            EnableClassForm(False)
            ' Selecting a row only starts the fetch. The detail controls change later, in
            ' GetClassCompleted, and the form stays disabled until then.
            CharClient.GetClassAsync(_token, classID)

        End If
    End Sub

    Private Sub CharClient_GetClassCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetClassCompletedEventArgs) Handles CharClient.GetClassCompleted
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Class", MessageBoxButtons.OK, MessageBoxIcon.Error)
            EnableClassForm(True)
            Return
        End If

        ' LoadXML refills the existing _currentClass rather than replacing it. RefreshClassDetails
        ' then pushes its values into the controls.
        _currentClass.LoadXML(e.Result)

        EnableClassForm(True)
        RefreshClassDetails()
    End Sub

    Private Sub RemoveSkillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveSkillToolStripMenuItem.Click
        ' The initial-skills list shows skill names, so the selected name is mapped back to its id
        ' through _skillValueTable before removal. The context menu's Opening handler guarantees a
        ' selected row.
        _currentClass.Skills.Remove(CInt(_skillValueTable(classInitialSkillsListView.SelectedItems(0).Text)))
        RefreshClassDetails()
    End Sub

    Private Sub classInitialSkillsContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles classInitialSkillsContextMenuStrip.Opening
        If classInitialSkillsListView.SelectedItems.Count = 0 Then
            e.Cancel = True
            Return
        End If

        RemoveSkillToolStripMenuItem.Text = "Remove " & classInitialSkillsListView.SelectedItems(0).Text
    End Sub

    Private Sub RemoveItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveItemToolStripMenuItem.Click
        ' Works like skill removal: the shown item name is mapped back to its id through
        ' _itemsValueTable.
        _currentClass.Items.Remove(CInt(_itemsValueTable(classInitialItemsListView.SelectedItems(0).Text)))
        RefreshClassDetails()
    End Sub

    Private Sub classInitialItemsContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles classInitialItemsContextMenuStrip.Opening
        If classInitialItemsListView.SelectedItems.Count = 0 Then
            e.Cancel = True
            Return
        End If

        RemoveItemToolStripMenuItem.Text = "Remove " & classInitialItemsListView.SelectedItems(0).Text
    End Sub

    ''' <summary>
    ''' Copies _currentClass into the controls and rebuilds both lists, showing names looked up from
    ''' the ids the class stores.
    ''' </summary>
    Private Sub RefreshClassDetails()
        classNameTextBox.Text = _currentClass.Name
        classDescriptionTextBox.Text = _currentClass.Description

        ' NumericUpDown.Value must lie between the control's Minimum and Maximum, otherwise
        ' setting it throws ArgumentOutOfRangeException.
        classMinStrNumberBox.Value = _currentClass.MinimumStrength
        classMinDexNumberBox.Value = _currentClass.MinimumDexterity
        classMinIntNumberBox.Value = _currentClass.MinimumIntelligence

        classInitialSkillsListView.Items.Clear()
        classInitialItemsListView.Items.Clear()

        For Each s As Integer In _currentClass.Skills
            ' The name tables are keyed by the id as text, so skill 5 is looked up under "5".
            Dim skillName As String = CStr(_skillTable(s.ToString))
            classInitialSkillsListView.Items.Add(skillName)
        Next

        For Each i As Integer In _currentClass.Items
            Dim itemName As String = CStr(_itemsTable(i.ToString))
            classInitialItemsListView.Items.Add(itemName)
        Next

        CheckValidClass()
    End Sub

    ''' <summary>
    ''' Disabling turns both buttons off unconditionally. Enabling does not simply turn them on: it
    ''' hands the decision to CheckValidClass, so an invalid class stays locked.
    ''' </summary>
    Private Sub EnableClassForm(ByVal enabled As Boolean)
        newClassButton.Enabled = enabled
        updateClassButton.Enabled = enabled

        If enabled Then
            CheckValidClass()
        End If
    End Sub

    ''' <summary>
    ''' New needs only a valid class. Update also needs an ID other than -1, so a valid class with
    ''' ID -1 enables New only, and the same class with ID 7 enables both.
    ''' </summary>
    Private Sub CheckValidClass()
        If _currentClass.IsValid Then
            newClassButton.Enabled = True
            If Not _currentClass.ID = -1 Then
                updateClassButton.Enabled = True
            Else
                updateClassButton.Enabled = False
            End If
        Else
            newClassButton.Enabled = False
            updateClassButton.Enabled = False
        End If
    End Sub
#End Region

#Region " Guilds Tab "

    ''' <summary>
    ''' The guild list carries only id and name, and unlike the class load it fills no lookup
    ''' tables.
    ''' </summary>
    Private Sub CharClient_GetGuildsCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetGuildsCompletedEventArgs) Handles CharClient.GetGuildsCompleted
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Guilds", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _loadingGuilds = False
            EnableGuildForm(True)
            Return
        End If

        ' The list is cleared before the empty-result check, so an empty result leaves no guilds
        ' shown.
        guildsListView.Items.Clear()

        If Not e.Result = "" Then
            Dim srcGuilds As New IO.StringReader(e.Result)
            Dim xEl As XElement = XElement.Load(srcGuilds)
            Dim guilds = xEl.Descendants(XName.Get("guild"))

            For Each g As XElement In guilds
                Dim lvi As New ListViewItem
                Dim id As String
                Dim name As String = g.<name>.Value
                id = g.@id

                lvi.Text = id
                lvi.SubItems.Add(name)
                guildsListView.Items.Add(lvi)

            Next
        End If

        statusToolStripLabel.Text = ""
        EnableGuildForm(True)
        _loadingGuilds = False
    End Sub

    Private Sub LoadGuilds()
        If Not _loadingGuilds Then
            ' The flag is set before the call so a second LoadGuilds does nothing until
            ' GetGuildsCompleted clears it, on both its failure and success paths.
            _loadingGuilds = True
            EnableGuildForm(False)
            CharClient.GetGuildsAsync(_token)
        End If
    End Sub

    ''' <summary>
    ''' Like the class fields, guild edits write straight into _currentGuild and re-check which
    ''' buttons apply.
    ''' </summary>
    Private Sub guildNameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guildNameTextBox.TextChanged
        _currentGuild.Name = guildNameTextBox.Text
        CheckValidGuild()
    End Sub

    Private Sub guildDescriptionTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guildDescriptionTextBox.TextChanged
        _currentGuild.Description = guildDescriptionTextBox.Text
        CheckValidGuild()
    End Sub

    Private Sub guildInitialClassComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guildInitialClassComboBox.SelectedIndexChanged
        ' The combo lists class names, so the name is mapped back to its id here. The combo is
        ' filled from the same load that fills _classValueTable. A text with no class, such as the
        ' empty one while the combo is refilled, leaves InitialClassID unchanged.
        Dim classID As Integer
        If Integer.TryParse(CStr(_classValueTable(guildInitialClassComboBox.Text)), classID) Then
            _currentGuild.InitialClassID = classID
        End If
        CheckValidGuild()
    End Sub

    Private Sub newGuildButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newGuildButton.Click
        EnableGuildForm(False)
        ' The guild is sent as its XML text, and the buttons stay disabled until
        ' AddGuildCompleted.
        CharClient.AddGuildAsync(_token, _currentGuild.ToXElement.ToString)
    End Sub

    Private Sub CharClient_AddGuildCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.AddGuildCompletedEventArgs) Handles CharClient.AddGuildCompleted
        ' Same convention as the class calls: an empty result is success, and any other text is
        ' shown as the error.
        If e.Error IsNot Nothing OrElse Not e.Result = "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Add Guild Failed")
        End If
        statusToolStripLabel.Text = ""
        EnableGuildForm(True)
        ' The list reloads whether or not the call failed.
        LoadGuilds()
    End Sub

    Private Sub CharClient_GetGuildCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetGuildCompletedEventArgs) Handles CharClient.GetGuildCompleted
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Guild", MessageBoxButtons.OK, MessageBoxIcon.Error)
            EnableGuildForm(True)
            Return
        End If

        ' LoadXML refills the shared _currentGuild, and RefreshGuildDetails shows it.
        _currentGuild.LoadXML(e.Result)

        EnableGuildForm(True)
        RefreshGuildDetails()
    End Sub

    Private Sub updateGuildButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateGuildButton.Click
        EnableGuildForm(False)
        ' Sends the edited guild, including its ID, which CheckValidGuild requires to be other
        ' than -1 before this button is enabled.
        CharClient.UpdateGuildAsync(_token, _currentGuild.ToXElement.ToString)
    End Sub

    Private Sub CharClient_UpdateGuildCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.UpdateGuildCompletedEventArgs) Handles CharClient.UpdateGuildCompleted
        If e.Error IsNot Nothing OrElse Not e.Result = "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Update Guild Failed")
        End If
        statusToolStripLabel.Text = ""
        EnableGuildForm(True)
        LoadGuilds()
    End Sub

    Private Sub guildsContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles guildsContextMenuStrip.Opening
        If guildsListView.SelectedItems.Count = 0 Then
            e.Cancel = True
            Return
        End If

        ' SubItems(1) holds the guild name, so the menu names the guild it will delete.
        DeleteGuildToolStripMenuItem.Text = "Delete " & guildsListView.SelectedItems(0).SubItems(1).Text
    End Sub

    Private Sub DeleteGuildToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteGuildToolStripMenuItem.Click
        EnableGuildForm(False)
        ' The id is the selected row's text, the guild the menu names; Opening cancels the menu
        ' when nothing is selected.
        CharClient.DeleteGuildAsync(_token, CInt(guildsListView.SelectedItems(0).Text))
    End Sub

    Private Sub CharClient_DeleteGuildCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.DeleteGuildCompletedEventArgs) Handles CharClient.DeleteGuildCompleted
        If e.Error IsNot Nothing OrElse Not e.Result = "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Delete Guild Failed")
        End If
        statusToolStripLabel.Text = ""
        EnableGuildForm(True)
        ' The list reloads after a delete whatever the outcome.
        LoadGuilds()
    End Sub

    Private Sub guildsListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guildsListView.SelectedIndexChanged
        If guildsListView.SelectedItems.Count > 0 Then
            Dim lvi = guildsListView.SelectedItems(0)
            Dim guildID As Integer
            If Not Integer.TryParse(lvi.Text, guildID) Then
                MessageBox.Show("Guild ID " & lvi.Text & " Is not a valid number", "Error Selecting Guild", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            EnableGuildForm(False)
            ' The detail controls update only when GetGuildCompleted runs, and the form stays
            ' disabled until then.
            CharClient.GetGuildAsync(_token, guildID)

        End If
    End Sub

    ''' <summary>
    ''' Disabling is unconditional. Enabling defers to CheckValidGuild, so an invalid guild keeps
    ''' both buttons off.
    ''' </summary>
    Private Sub EnableGuildForm(ByVal enabled As Boolean)
        newGuildButton.Enabled = enabled
        updateGuildButton.Enabled = enabled

        If enabled Then
            CheckValidGuild()
        End If
    End Sub

    ''' <summary>
    ''' Same rule as for classes: New needs a valid guild, and Update also needs an ID other than
    ''' -1.
    ''' </summary>
    Private Sub CheckValidGuild()
        If _currentGuild.IsValid Then
            newGuildButton.Enabled = True
            If Not _currentGuild.ID = -1 Then
                updateGuildButton.Enabled = True
            Else
                updateGuildButton.Enabled = False
            End If
        Else
            newGuildButton.Enabled = False
            updateGuildButton.Enabled = False
        End If
    End Sub

    Private Sub RefreshGuildDetails()
        guildNameTextBox.Text = _currentGuild.Name
        guildDescriptionTextBox.Text = _currentGuild.Description
        ' The stored class id is shown as its name through _classTable, which only a class load
        ' fills, so this depends on the classes having been loaded.
        guildInitialClassComboBox.Text = CStr(_classTable(_currentGuild.InitialClassID.ToString))

        CheckValidGuild()
    End Sub

#End Region
End Class
