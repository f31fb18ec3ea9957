' Drives an administration window that works through two asynchronous service clients: UserClient
' for player accounts and CharClient for character races. Most actions disable part of the window
' and start an ...Async call that carries the session token. The matching ...Completed handler
' reports any error, re-enables the controls and usually reloads a list. Shared state includes the
' token and admin name set by the caller, the _loadingUsers and _loadingRaces flags that stop
' overlapping fetches, and _currentRace with _currentPortrait, which the race controls edit and
' RefreshRaceDetails redraws.
Imports System.ServiceModel
Imports System.IO
Imports System.Xml.Linq
Imports TyranntEngine
Imports System.Drawing.Imaging

Partial Public Class adminForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every service call sends this token, and the Load handler calls GetUsers, so the caller must
    ''' set the token before the form is shown.
    ''' </summary>
    Public WriteOnly Property TokenString As String
        Set(value As String)
            _token = value
        End Set
    End Property

    ''' <summary>
    ''' Compared case-sensitively with the name column of the selected user, to tell whether the
    ''' admin is deleting their own account.
    ''' </summary>
    Public WriteOnly Property AdminUsername As String
        Set(value As String)
            _adminUsername = value
        End Set
    End Property

    ''' <summary>
    ''' Starts the user fetch and fills the image pickers once, when the form first loads; the race
    ''' data loads later, when its tab is opened.
    ''' </summary>
    Private Sub adminForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetUsers()
        ScanImages()

    End Sub

    ''' <summary>
    ''' Sorts the files in the media folder into pickers by exact pixel size. The relative path is
    ''' resolved against the process's working directory, not the program's own folder.
    ''' </summary>
    Public Sub ScanImages()
        Dim d As DirectoryInfo
        Dim mediaPath As String = "./media"
        d = New DirectoryInfo(mediaPath)
        ' Every file in the folder is opened as an image. A file that Image.FromFile cannot
        ' decode (it throws OutOfMemoryException) is skipped.
        For Each fi As FileInfo In d.GetFiles("*")
            Dim img As Image
            Try
                img = Image.FromFile(mediaPath & "\" & fi.Name)
            Catch ex As OutOfMemoryException
                Continue For
            End Try
                ' A 50x50 file lands only in the item icon list, while a 100x100 file matches no
                ' size and appears in no list; the tests are exact, so resizing an asset by one
                ' pixel drops it from its picker.
                If (img.Width = 322 And img.Height = 358) Then
                raceImagesComboBox.Items.Add(fi.Name)
            ElseIf (img.Width = 82 And img.Height = 95) Then
                racePortraitsComboBox.Items.Add(fi.Name)
            ElseIf (img.Width = 50 And img.Height = 50) Then
                itemIconComboBox.Items.Add(fi.Name)
            ElseIf (img.Width = 150 And img.Height = 250) Then
                itemImageComboBox.Items.Add(fi.Name)
            End If
            ' Only the name is kept, so the image is released and its file unlocked.
            img.Dispose()
        Next

    End Sub

    ''' <summary>
    ''' The tab is matched by its caption text, so renaming the tab stops these loads. They run
    ''' every time the tab is selected, not just the first time.
    ''' </summary>
    Private Sub mainTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mainTabControl.SelectedIndexChanged
        If mainTabControl.SelectedTab.Text = "Character Builder" Then
            LoadRaces()
            LoadSkills()
            LoadItems()
            LoadItemTypes()
        End If
    End Sub

    ''' <summary>
    ''' The flag ignores a second request while one is pending. The list is cleared right away, so
    ''' it stays empty until the reply arrives.
    ''' </summary>
    Private Sub GetUsers()
        If _loadingUsers = False Then
            statusToolStripLabel.Text = "Fetching All Users"
            usersListView.Items.Clear()
            UserClient.GetUsersAsync(_token)
            _loadingUsers = True
        End If
    End Sub

    Private Sub UserClient_ChangeUserGroupCompleted(ByVal sender As Object, ByVal e As TyranntOnlineUserService.ChangeUserGroupCompletedEventArgs) Handles UserClient.ChangeUserGroupCompleted
        ' An empty result string means success; any other text is the server's error message. The
        ' list is reloaded either way, which also brings back the current groups.
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Change User Group - Error From Server [DEBUG]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        GetUsers()
    End Sub

    Private Sub UserClient_GetUsersCompleted(ByVal sender As System.Object, ByVal e As TyranntOnlineUserService.GetUsersCompletedEventArgs) Handles UserClient.GetUsersCompleted

        ' A failed call is shown, and the flag cleared so that users can be fetched again.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Get Users Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            statusToolStripLabel.Text = ""
            usersListView.Enabled = True
            _loadingUsers = False
            Return
        End If

        ' The reply is an XML document whose <user> elements carry an id attribute and name,
        ' alias, group and email children. XElement.Load throws on malformed text, and CInt throws
        ' on a group value that is not a number.
        Dim sr As New StringReader(e.Result)
        Dim root As XElement = XElement.Load(sr)

        Dim query = root.Descendants("user")
        For Each user As XElement In query
            Dim itm As New ListViewItem
            ' Column order is ID, name, alias, group label, email; the context menu reads
            ' SubItems(1) and SubItems(3) and the click handlers parse Text, so they depend on
            ' this order.
            itm.Text = CStr(user.@id)
            itm.SubItems.Add(user.Elements("name").Value)
            itm.SubItems.Add(user.Elements("alias").Value)
            Dim group As Integer = CInt(user.Elements("group").Value)
            ' Group 1 shows as Admin and every other value shows as User, which matches the 1 and
            ' 2 that ChangeUserGroup sends.
            If group = 1 Then
                itm.SubItems.Add("Admin")
            Else
                itm.SubItems.Add("User")
            End If
            itm.SubItems.Add(user.Elements("email").Value)
            usersListView.Items.Add(itm)
        Next

        statusToolStripLabel.Text = ""
        usersListView.Enabled = True

        _loadingUsers = False
    End Sub

    Private Sub usersContextMenuStrip_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles usersContextMenuStrip.Opening

        ' With no selection the menu is cancelled, so the click handlers can always read
        ' SelectedItems(0) safely.
        If usersListView.SelectedItems.Count > 0 Then
            Dim li As ListViewItem = usersListView.SelectedItems(0)
            If li.SubItems(3).Text.ToLower = "admin" Then
                ' An admin whose name is "admin" in any letter case gets no menu at all, so this
                ' account cannot be demoted or deleted from here.
                If li.SubItems(1).Text.ToLower = "admin" Then
                    e.Cancel = True
                Else
                    ' An admin can only be demoted to User; the Administrator entry is hidden
                    ' because it would not change anything.
                    UserToolStripMenuItem.Visible = True
                    deleteUserContextMenuItem.Visible = True
                End If
                AdministratorToolStripMenuItem.Visible = False
            Else
                ' A normal user can be promoted or deleted, so the demote entry is hidden.
                AdministratorToolStripMenuItem.Visible = True
                UserToolStripMenuItem.Visible = False
                deleteUserContextMenuItem.Visible = True
            End If
        Else
            e.Cancel = True
        End If

    End Sub

    Private Sub deleteUserContextMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteUserContextMenuItem.Click
        Dim li As ListViewItem = usersListView.SelectedItems(0)
        Dim UID As Integer
        ' The ID comes from the first column's text; if it cannot be parsed, nothing is sent to
        ' the server.
        If Int32.TryParse(li.Text, UID) = False Then
            MessageBox.Show("User ID of [" & li.Text & "] is not a valid number", "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim username As String = li.SubItems(1).Text
            If MessageBox.Show("Are you sure you want to delete user " & username & "?", "Delete User " & UID.ToString & " Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The match uses the name column, not the ID, and is case-sensitive, so the extra
                ' confirmation only appears on an exact name match.
                If _adminUsername = username Then
                    If MessageBox.Show("Are your really sure, You will be deleting yourself?", "Delete Own User / Loggof Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                    _deleteMe = True
                End If
                ' The list stays disabled until GetUsersCompleted runs after the reload that
                ' follows the server's reply.
                usersListView.Enabled = False
                UserClient.RemoveUserAsync(_token, UID)
            End If
        End If
    End Sub

    Private Sub UserClient_RemoveUserCompleted(ByVal sender As Object, ByVal e As TyranntOnlineUserService.RemoveUserCompletedEventArgs) Handles UserClient.RemoveUserCompleted
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "RemoveUser - Error From Server [DEBUG]", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The account is still there, so the form stays open.
            _deleteMe = False
        End If

        ' The server's answer is awaited before closing, so the form closes only after a
        ' self-deletion request has succeeded, and no reload is started for it.
        If _deleteMe = True Then
            Me.Close()
            Return
        End If

        ' A failed delete still reloads, so the list shows the server's real state.
        GetUsers()
    End Sub

    Private Sub AdministratorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdministratorToolStripMenuItem.Click
        ' 1 is the group that GetUsersCompleted shows as Admin.
        ChangeUserGroup(1)
    End Sub

    Private Sub UserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserToolStripMenuItem.Click
        ' 2 is a non-admin group; any value other than 1 shows as User.
        ChangeUserGroup(2)
    End Sub

    Private Sub ChangeUserGroup(ByVal userGroup As Integer)

        Dim li As ListViewItem = usersListView.SelectedItems(0)
        Dim UID As Integer

        If Int32.TryParse(li.Text, UID) = False Then
            MessageBox.Show("User ID of [" & li.Text & "] is not a valid number", "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Disabled so that no second change can be sent before the reply; the reload from
        ' ChangeUserGroupCompleted enables it again.
        usersListView.Enabled = False
        UserClient.ChangeUserGroupAsync(_token, UID, userGroup)

    End Sub

    Private Sub unknownRaceImageRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unknownRaceImageRadioButton.CheckedChanged
        ' These handlers run whenever the button's checked state changes, and they show the stored
        ' image for that sex; an empty name clears the picture.
        DisplayRaceImage(_currentRace.UnknownSexImage)
    End Sub

    Private Sub femaleRaceImageComboBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles femaleRaceImageComboBox.CheckedChanged
        DisplayRaceImage(_currentRace.FemaleImage)
    End Sub

    Private Sub maleRaceImageComboBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maleRaceImageComboBox.CheckedChanged
        DisplayRaceImage(_currentRace.MaleImage)
    End Sub

    Private Sub raceImagesComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceImagesComboBox.SelectedIndexChanged
        ' The chosen file is shown at once and stored in the slot for the checked sex. Female is
        ' used whenever neither unknown nor male is checked.
        DisplayRaceImage(raceImagesComboBox.Text)
        If unknownRaceImageRadioButton.Checked Then
            _currentRace.UnknownSexImage = raceImagesComboBox.Text
        ElseIf maleRaceImageComboBox.Checked Then
            _currentRace.MaleImage = raceImagesComboBox.Text
        Else
            _currentRace.FemaleImage = raceImagesComboBox.Text
        End If
    End Sub

    Private Sub DisplayRaceImage(ByVal imageName As String)
        ' In VB, Nothing compares equal to "", so a race with no image set also clears the picture
        ' instead of failing on a missing path.
        If imageName = "" Then
            raceImagePictureBox.Image = Nothing
        Else
            raceImagePictureBox.Load("./media/" & imageName)
        End If
    End Sub

    Private Sub racePortrait1PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait1PictureBox.Click
        ' _currentPortrait is 1-based (1 to 6); racePortraitsComboBox_SelectedIndexChanged
        ' subtracts one to index the 0-based portrait arrays.
        _currentPortrait = 1
        RefreshRaceDetails()
    End Sub

    Private Sub racePortrait2PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait2PictureBox.Click
        _currentPortrait = 2
        RefreshRaceDetails()
    End Sub

    Private Sub racePortrait3PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait3PictureBox.Click
        _currentPortrait = 3
        RefreshRaceDetails()
    End Sub

    Private Sub racePortrait4PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait4PictureBox.Click
        _currentPortrait = 4
        RefreshRaceDetails()
    End Sub

    Private Sub racePortrait5PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait5PictureBox.Click
        _currentPortrait = 5
        RefreshRaceDetails()
    End Sub

    Private Sub racePortrait6PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait6PictureBox.Click
        _currentPortrait = 6
        RefreshRaceDetails()
    End Sub

    Private Sub RefreshRaceDetails()

        ' Runs before any controls are changed, so it sees the race as stored, not the values
        ' being copied into the controls below.
        CheckValidRace()

        Dim portrait1 As String
        Dim portrait2 As String
        Dim portrait3 As String
        Dim portrait4 As String
        Dim portrait5 As String
        Dim portrait6 As String

        ' The portrait set follows the male/female portrait buttons; if male is not checked, the
        ' female array is used.
        If racePortraitMailRadioButton.Checked Then
            portrait1 = _currentRace.MalePortrait(0)
            portrait2 = _currentRace.MalePortrait(1)
            portrait3 = _currentRace.MalePortrait(2)
            portrait4 = _currentRace.MalePortrait(3)
            portrait5 = _currentRace.MalePortrait(4)
            portrait6 = _currentRace.MalePortrait(5)
        Else
            portrait1 = _currentRace.FemalePortrait(0)
            portrait2 = _currentRace.FemalePortrait(1)
            portrait3 = _currentRace.FemalePortrait(2)
            portrait4 = _currentRace.FemalePortrait(3)
            portrait5 = _currentRace.FemalePortrait(4)
            portrait6 = _currentRace.FemalePortrait(5)
        End If

        ' Each slot repeats the same two steps: load the file or clear the box, then give the
        ' selected slot a Fixed3D border and the others FixedSingle, so exactly one of the six
        ' looks raised.
        If portrait1 = "" Then
            racePortrait1PictureBox.Image = Nothing
        Else
            ' Image.FromFile throws if the file is missing or not an image, which would stop the
            ' refresh partway through the slots.
            racePortrait1PictureBox.Image = Image.FromFile(".\media\" & portrait1)
        End If

        If _currentPortrait = 1 Then
            racePortrait1PictureBox.BorderStyle = BorderStyle.Fixed3D
        Else
            racePortrait1PictureBox.BorderStyle = BorderStyle.FixedSingle
        End If

        If portrait2 = "" Then
            racePortrait2PictureBox.Image = Nothing
        Else
            racePortrait2PictureBox.Image = Image.FromFile(".\media\" & portrait2)
        End If

        If _currentPortrait = 2 Then
            racePortrait2PictureBox.BorderStyle = BorderStyle.Fixed3D
        Else
            racePortrait2PictureBox.BorderStyle = BorderStyle.FixedSingle
        End If

        If portrait3 = "" Then
            racePortrait3PictureBox.Image = Nothing
        Else
            racePortrait3PictureBox.Image = Image.FromFile(".\media\" & portrait3)
        End If

        If _currentPortrait = 3 Then
            racePortrait3PictureBox.BorderStyle = BorderStyle.Fixed3D
        Else
            racePortrait3PictureBox.BorderStyle = BorderStyle.FixedSingle
        End If

        If portrait4 = "" Then
            racePortrait4PictureBox.Image = Nothing
        Else
            racePortrait4PictureBox.Image = Image.FromFile(".\media\" & portrait4)
        End If

        If _currentPortrait = 4 Then
            racePortrait4PictureBox.BorderStyle = BorderStyle.Fixed3D
        Else
            racePortrait4PictureBox.BorderStyle = BorderStyle.FixedSingle
        End If

        If portrait5 = "" Then
            racePortrait5PictureBox.Image = Nothing
        Else
            racePortrait5PictureBox.Image = Image.FromFile(".\media\" & portrait5)
        End If

        If _currentPortrait = 5 Then
            racePortrait5PictureBox.BorderStyle = BorderStyle.Fixed3D
        Else
            racePortrait5PictureBox.BorderStyle = BorderStyle.FixedSingle
        End If

        If portrait6 = "" Then
            racePortrait6PictureBox.Image = Nothing
        Else
            racePortrait6PictureBox.Image = Image.FromFile(".\media\" & portrait6)
        End If

        If _currentPortrait = 6 Then
            racePortrait6PictureBox.BorderStyle = BorderStyle.Fixed3D
        Else
            racePortrait6PictureBox.BorderStyle = BorderStyle.FixedSingle
        End If

        ' Setting these controls fires their TextChanged or ValueChanged handlers, which write the
        ' same values back into _currentRace and call CheckValidRace again.
        raceNameTextBox.Text = _currentRace.Name
        raceDescriptionTextBox.Text = _currentRace.Description
        ' NumericUpDown.Value throws ArgumentOutOfRangeException if a loaded modifier lies outside
        ' the box's Minimum and Maximum.
        raceStrModNumberBox.Value = _currentRace.StrengthModifier
        raceDexModNumBox.Value = _currentRace.DexterityModifier
        raceIntModNumBox.Value = _currentRace.IntelligenceModifier

        Dim imageToLoad As String = ""

        If unknownRaceImageRadioButton.Checked Then
            imageToLoad = _currentRace.UnknownSexImage
        ElseIf maleRaceImageComboBox.Checked Then
            imageToLoad = _currentRace.MaleImage
        Else
            imageToLoad = _currentRace.FemaleImage
        End If

        DisplayRaceImage(imageToLoad)

    End Sub

    Private Sub racePortraitMailRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortraitMailRadioButton.CheckedChanged
        ' Switching the portrait sex always selects slot 1 again. Both buttons raise
        ' CheckedChanged on a switch, so the refresh runs twice.
        _currentPortrait = 1
        RefreshRaceDetails()
    End Sub

    Private Sub racePortraitFemailRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortraitFemailRadioButton.CheckedChanged
        _currentPortrait = 1
        RefreshRaceDetails()
    End Sub

    Private Sub racePortraitsComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortraitsComboBox.SelectedIndexChanged

        If racePortraitMailRadioButton.Checked Then
            ' Example: with slot 3 selected and male checked, the chosen file name is stored in
            ' MalePortrait(2). The redraw then shows it in the third box.
            _currentRace.MalePortrait(_currentPortrait - 1) = racePortraitsComboBox.Text
        Else
            _currentRace.FemalePortrait(_currentPortrait - 1) = racePortraitsComboBox.Text
        End If

        RefreshRaceDetails()

    End Sub

    Private Sub raceNameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceNameTextBox.TextChanged
        ' Each edit is written into _currentRace straight away, so the object is always what
        ' newRaceButton sends.
        _currentRace.Name = raceNameTextBox.Text
        CheckValidRace()
    End Sub

    Private Sub raceDescriptionTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceDescriptionTextBox.TextChanged
        _currentRace.Description = raceDescriptionTextBox.Text
        CheckValidRace()
    End Sub

    Private Sub raceStrModNumberBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceStrModNumberBox.ValueChanged
        ' CInt rounds a fractional Decimal to the nearest even integer, so 2.5 becomes 2 and 3.5
        ' becomes 4.
        _currentRace.StrengthModifier = CInt(raceStrModNumberBox.Value)
        CheckValidRace()
    End Sub

    Private Sub raceDexModNumBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceDexModNumBox.ValueChanged
        _currentRace.DexterityModifier = CInt(raceDexModNumBox.Value)
        CheckValidRace()
    End Sub

    Private Sub raceIntModNumBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceIntModNumBox.ValueChanged
        _currentRace.IntelligenceModifier = CInt(raceIntModNumBox.Value)
        CheckValidRace()
    End Sub

    Private Sub newRaceButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newRaceButton.Click
        ' The details stay disabled until a race is loaded again through GetRaceCompleted. The
        ' race goes to the server as XML text built from _currentRace.
        raceDetailsGroupBox.Enabled = False
        statusToolStripLabel.Text = "Adding Race"
        CharClient.AddRaceAsync(_token, _currentRace.ToXElement.ToString())
    End Sub

    Private Sub CharClient_AddRaceCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.AddRaceCompletedEventArgs) Handles CharClient.AddRaceCompleted
        ' As with the user calls, a non-empty result string is the server's error message. The
        ' list is reloaded whether or not the add succeeded.
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Add Race Failed")
        End If
        newRaceButton.Enabled = True
        statusToolStripLabel.Text = ""
        LoadRaces()
    End Sub

    Private Sub racesListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racesListView.SelectedIndexChanged
        If racesListView.SelectedItems.Count > 0 Then
            Dim li As ListViewItem = racesListView.SelectedItems(0)
            Dim raceID As Integer
            ' The race ID is parsed from the first column; status text shows the same column.
            If Int32.TryParse(li.Text, raceID) = False Then
                MessageBox.Show("Race ID " & li.Text & " Is not a valid number", "Error Getting Race", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                raceDetailsGroupBox.Enabled = False
                statusToolStripLabel.Text = "Getting Race " & li.SubItems(0).Text & " ..."
                CharClient.GetRaceAsync(_token, raceID)
            End If
        End If
    End Sub

    Private Sub LoadRaces()
        ' The flag stops a second list request while one is pending. In this code it is cleared
        ' only in CharClient_GetRaceCompleted, after a race loads successfully.
        If _loadingRaces = False Then
            statusToolStripLabel.Text = "Getting Races"
            raceDetailsGroupBox.Enabled = False
            racesListView.Enabled = False
            CharClient.GetRacesAsync(_token)
            _loadingRaces = True
        End If
    End Sub

    Private Sub CharClient_GetRaceCompleted(ByVal sender As Object, ByVal e As TyranntOnlineCharacterService.GetRaceCompletedEventArgs) Handles CharClient.GetRaceCompleted
        ' The details are enabled again before the result is checked, so the user can keep editing
        ' even after a failed fetch.
        statusToolStripLabel.Text = ""
        raceDetailsGroupBox.Enabled = True
        ' Failure is either an exception or a result string containing the marker "[#]". Any other
        ' reply is treated as race XML and loaded into _currentRace.
        If e.Error IsNot Nothing OrElse e.Result.Contains("[#]") Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Failed to get Race", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            _currentRace.LoadXML(e.Result)
            RefreshRaceDetails()
            _loadingRaces = False
        End If
    End Sub

End Class
