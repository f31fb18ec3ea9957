' Drives an admin window with two jobs: managing user accounts through the user web service, and
' editing the race currently held in _currentRace. Users are fetched, grouped, deleted and
' re-passworded through asynchronous service calls. Each call's Completed handler shows any error
' and refreshes or closes the window. The _loadingUsers flag keeps fetches from overlapping, and
' _deleteMe marks a pending self-deletion. At load, images in ./media are sorted into picker combo
' boxes by their exact pixel size. The race controls write every edit straight into _currentRace,
' and RefreshRaceDetails copies it back into the controls.
Imports System.IO
Imports System.Xml.Linq
Imports System.ComponentModel    ' Check to see if something has been canceled

Partial Public Class adminForm
    Inherits System.Windows.Forms.Form

#Region "Variables"

#Region "Services"
    'User service

    'Need services for the characters, items, skills, guilds and all other database things XD

#End Region

    'Allow us to change the menu if need be

#End Region

#Region "Properties"
    ''' <summary>
    ''' Stored in _token, which is passed to every user service call and to NewPasswordForm. It must
    ''' be set before the form loads, because Load starts fetching users with it.
    ''' </summary>
    Public WriteOnly Property TokenString As String
        Set(value As String)
            _token = value
        End Set
    End Property
    ''' <summary>
    ''' Compared exactly, case included, with the selected row's name when deleting, to detect an
    ''' admin deleting their own account.
    ''' </summary>
    Public WriteOnly Property AdminUsername As String
        Set(value As String)
            _adminUsername = value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' GetUsers only starts the request and returns at once, so the image scan runs while the user
    ''' list is still on its way; the rows are filled later in UserClient_GetUsersCompleted.
    ''' </summary>
    Private Sub adminForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetUsers()

        'Load up all the images for races so we can select them through a combo list
        ScanImages()
    End Sub

#Region "Image Loader"
    ''' <summary>
    ''' Sorts files by exact pixel size: 322x358 go to race images, 82x95 to race portraits, 50x50
    ''' to item icons and 150x250 to item images. A 100x100 file matches none and is left out. Only
    ''' bare file names are stored; readers put "./media/" in front again.
    ''' </summary>
    Public Sub ScanImages()
        ' The relative path resolves against the process's current directory, so the folder has to
        ' sit there.
        Dim imagePath As String = "./media"
        Dim di As New IO.DirectoryInfo(imagePath)

        ' The "*" pattern lists every file whatever its extension, so non-image files reach the
        ' Try below.
        Dim imageFiles As IO.FileInfo() = di.GetFiles("*")
        Dim imageFile As IO.FileInfo
        For Each imageFile In imageFiles
            ' Every file in the folder is opened as an image. A file that is not a readable image,
            ' on which Image.FromFile throws OutOfMemoryException, is skipped.
            Dim newImg As Image
            Try
                newImg = Image.FromFile(imagePath & "/" & imageFile.Name)
            Catch ex As OutOfMemoryException
                Continue For
            End Try

            ' Both width and height must match exactly; a 322x359 image is not listed anywhere.
            If newImg.Width = 322 And newImg.Height = 358 Then
                raceImagesComboBox.Items.Add(imageFile.Name)
            ElseIf newImg.Width = 82 And newImg.Height = 95 Then
                racePortraitsComboBox.Items.Add(imageFile.Name)
            ElseIf newImg.Width = 50 And newImg.Height = 50 Then
                itemIconComboBox.Items.Add(imageFile.Name)
            ElseIf newImg.Width = 150 And newImg.Height = 250 Then
                itemImageComboBox.Items.Add(imageFile.Name)
            End If
            ' Only the name is kept, so the image is released and its file unlocked.
            newImg.Dispose()
        Next
    End Sub

#End Region

    ''' <summary>
    ''' The tab is matched by its caption text, so renaming the tab stops these lists from loading.
    ''' Every switch to that tab reloads all six lists again.
    ''' </summary>
    Private Sub mainTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mainTabControl.SelectedIndexChanged
        If mainTabControl.SelectedTab.Text = "Character Builder" Then
            LoadRaces()
            LoadSkills()
            LoadItems()
            LoadItemTypes()
            LoadClasses()
            LoadGuilds()
        End If
    End Sub

    ''' <summary>
    ''' While a fetch is pending, further calls do nothing, so a refresh asked for meanwhile is
    ''' dropped rather than queued. The flag is cleared only in UserClient_GetUsersCompleted, on
    ''' success or failure.
    ''' </summary>
    Private Sub GetUsers()
        If _loadingUsers = False Then
            statusToolStripLabel.Text = "Fetching All Users"
            ' Cleared before the request so rows from the last fetch are not appended to.
            usersListView.Items.Clear()

            UserClient.GetUsersAsync(_token)

            _loadingUsers = True
        End If
    End Sub

#Region "UserClient"
    Private Sub UserClient_ChangeUserGroupCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineUserService.ChangeUserGroupCompletedEventArgs) Handles UserClient.ChangeUserGroupCompleted
        ' An empty result means success; a failed call or any other text is an error. The list is
        ' refetched either way so it shows the server's current state.
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "Change User Group - Error From Server [DEBUG]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        GetUsers()
    End Sub
    Private Sub UserClient_GetUsersCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineUserService.GetUsersCompletedEventArgs) Handles UserClient.GetUsersCompleted
        ' A failed call is shown, and the flag is cleared so that the next GetUsers can try again.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Get Users Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            statusToolStripLabel.Text = ""
            usersListView.Enabled = True
            _loadingUsers = False
            Return
        End If
        ' The result is XML text with one element per account, parsed here into rows.
        Dim stringReader As New System.IO.StringReader(e.Result)

        Dim users As IEnumerable(Of XElement)

        Dim xml As XElement = XElement.Load(stringReader)
        ' The descendant axis finds <user> elements at any depth, not only direct children of the
        ' root.
        users = xml...<user>

        For Each user As XElement In users

            Dim userItem As New ListViewItem
            ' The id attribute becomes the row text, which the delete, password and group handlers
            ' parse back with Int32.TryParse.
            userItem.Text = user.@id
            ' Columns are id, name, alias, group, email; the context menu reads index 1 as name
            ' and index 3 as group, so this order must hold.
            userItem.SubItems.Add(user.<name>.Value)
            userItem.SubItems.Add(user.<alias>.Value)

            ' The element text is converted to Integer; only 1 shows as "Admin", and any other
            ' number, such as 2, shows as "User".
            Dim groupNumber As Integer = user.<group>.Value
            If groupNumber = 1 Then
                userItem.SubItems.Add("Admin")
            Else
                userItem.SubItems.Add("User")
            End If

            userItem.SubItems.Add(user.<email>.Value)

            usersListView.Items.Add(userItem)
        Next

        ' Resets the status text and re-enables the list, which the delete and group handlers
        ' disable while their calls run.
        statusToolStripLabel.Text = ""
        usersListView.Enabled = True
        _loadingUsers = False
    End Sub
    ''' <summary>
    ''' Sets the menu for the first selected row. The row named "admin" (any case) in the Admin
    ''' group may only get a new password. Other admins can be made users, deleted or regrouped.
    ''' Plain users can be made administrators.
    ''' </summary>
    Private Sub usersContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles usersContextMenuStrip.Opening
        If usersListView.SelectedItems.Count > 0 Then
            ' The caption names the user, for example "Delete bob".
            deleteUserContextMenuItem.Text = "Delete " & usersListView.SelectedItems.Item(0).SubItems(1).Text

            ' Check if the user selected is an admin, if they are toggle the "Make User" on
            If usersListView.SelectedItems.Item(0).SubItems(3).Text.ToLower = "admin" Then
                ' If the user is the CURRENT admin, hide more options
                If usersListView.SelectedItems.Item(0).SubItems(1).Text.ToLower = "admin" Then
                    ' Hide many options
                    deleteUserContextMenuItem.Visible = False
                    UserToolStripMenuItem.Visible = False
                    AdministratorToolStripMenuItem.Visible = False
                    NewPasswordToolStripMenuItem.Visible = True
                    UserGroupToolStripMenuItem.Visible = False
                Else
                    UserToolStripMenuItem.Visible = True
                    deleteUserContextMenuItem.Visible = True
                    NewPasswordToolStripMenuItem.Visible = True
                    UserGroupToolStripMenuItem.Visible = True
                End If
                ' Runs for every Admin row, so the administrator option is hidden for admins on
                ' both branches.
                AdministratorToolStripMenuItem.Visible = False
            Else
                AdministratorToolStripMenuItem.Visible = True
                UserToolStripMenuItem.Visible = False
                deleteUserContextMenuItem.Visible = True
                ' Shown again after an admin row hid them.
                NewPasswordToolStripMenuItem.Visible = True
                UserGroupToolStripMenuItem.Visible = True
            End If
        Else
            ' Cancelling with no selection lets the click handlers read SelectedItems(0) without
            ' checking for an empty selection.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, and a second time when the admin is deleting their own account. The
    ''' request is sent with the parsed id. The outcome is handled in
    ''' UserClient_RemoveUserCompleted, which closes the window if _deleteMe is set or refreshes the
    ''' list.
    ''' </summary>
    Private Sub deleteUserContextMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteUserContextMenuItem.Click
        Dim userItem As ListViewItem = usersListView.SelectedItems.Item(0)

        Dim userID As Integer
        If Int32.TryParse(userItem.Text, userID) = False Then
            MessageBox.Show("User ID of [" & userItem.Text & "] is not a valid number", "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim userName As String = userItem.SubItems.Item(1).Text

        If MessageBox.Show("Are you sure you want to delete user " & userName & "?", "Delete User " & userID.ToString & " Confirmation", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Exact, case-sensitive match with AdminUsername, unlike the lowercase comparison in
            ' the menu's Opening handler.
            If _adminUsername = userName Then
                If MessageBox.Show("Are your really sure, You will be deleting yourself?", "Delete Own User / Loggof Confirmation", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Return
                End If
                ' Read by UserClient_RemoveUserCompleted, which closes the form instead of
                ' refetching the list.
                _deleteMe = True
            End If

            ' Stays disabled until the refetch completes, so no action can be taken on a row that
            ' may be stale.
            usersListView.Enabled = False
            UserClient.RemoveUserAsync(_token, userID)
        End If
    End Sub
    ''' <summary>
    ''' Hands the token and parsed id to a modal NewPasswordForm; the list is not refetched
    ''' afterwards because it shows no password data.
    ''' </summary>
    Private Sub NewPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewPasswordToolStripMenuItem.Click
        Dim userItem As ListViewItem = usersListView.SelectedItems.Item(0)

        Dim UserID As Integer
        If Int32.TryParse(userItem.Text, UserID) = False Then
            MessageBox.Show("User ID of [" & userItem.Text & "] is not a valid number", "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim passChange As New NewPasswordForm
        passChange.Token = _token
        passChange.UserID = UserID

        passChange.ShowDialog()
    End Sub
    Private Sub AdministratorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdministratorToolStripMenuItem.Click
        ' Group 1 is the value UserClient_GetUsersCompleted shows as "Admin".
        ChangeUserGroup(1)
    End Sub
    Private Sub UserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserToolStripMenuItem.Click
        ' Group 2 is shown as "User", like any value other than 1.
        ChangeUserGroup(2)
    End Sub
    ''' <summary>
    ''' Shared by both group menu items; UserClient_ChangeUserGroupCompleted reports the outcome and
    ''' refetches the list, which re-enables it.
    ''' </summary>
    Private Sub ChangeUserGroup(ByVal userGroup As Integer)
        Dim userItem As ListViewItem = usersListView.SelectedItems.Item(0)

        Dim userID As Integer
        If Int32.TryParse(userItem.Text, userID) = False Then
            MessageBox.Show("User ID of [" & userItem.Text & "] is not a valid number", "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        usersListView.Enabled = False
        UserClient.ChangeUserGroupAsync(_token, userID, userGroup)
    End Sub
    Private Sub UserClient_RemoveUserCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineUserService.RemoveUserCompletedEventArgs) Handles UserClient.RemoveUserCompleted
        ' A failed delete leaves the account, so the form stays open even for the admin's own.
        If e.Error IsNot Nothing OrElse e.Result <> "" Then
            MessageBox.Show(If(e.Error Is Nothing, e.Result, e.Error.Message), "RemoveUser - Error From Server [DEBUG]", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _deleteMe = False
        End If

        ' If the current admin has deleted themselves, close
        If _deleteMe = True Then
            Me.Close()
            Return
        End If

        ' Reached after any delete of another user, failed or not, so the list shows the server's
        ' current state.
        GetUsers()
    End Sub
#End Region

#Region "Race Manager"

    ''' <summary>
    ''' Radio button CheckedChanged fires both when a button is checked and when it is unchecked, so
    ''' one switch runs more than one of these three handlers.
    ''' </summary>
    Private Sub unknownRaceImageRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unknownRaceImageRadioButton.CheckedChanged
        DisplayRaceImage(_currentRace.UnknownSexImage)
    End Sub
    Private Sub femaleRaceImageComboBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles femaleRaceImageComboBox.CheckedChanged
        DisplayRaceImage(_currentRace.FemaleImage)
    End Sub
    Private Sub maleRaceImageComboBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maleRaceImageComboBox.CheckedChanged
        DisplayRaceImage(_currentRace.MaleImage)
    End Sub
    ''' <summary>
    ''' Shows the chosen image and stores its name in the field picked by the radio buttons; with
    ''' neither unknown nor male checked, the female image is set.
    ''' </summary>
    Private Sub raceImagesComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceImagesComboBox.SelectedIndexChanged
        DisplayRaceImage(raceImagesComboBox.Text)
        If unknownRaceImageRadioButton.Checked = True Then
            _currentRace.UnknownSexImage = raceImagesComboBox.Text
        ElseIf maleRaceImageComboBox.Checked = True Then
            _currentRace.MaleImage = raceImagesComboBox.Text
        Else
            _currentRace.FemaleImage = raceImagesComboBox.Text
        End If
    End Sub
    ''' <summary>
    ''' An empty name clears the box. Any other name is loaded from ./media relative to the current
    ''' directory, the same folder ScanImages read.
    ''' </summary>
    Private Sub DisplayRaceImage(ByVal imageName As String)
        If imageName = "" Then
            raceImagePictureBox.Image = Nothing
            Return
        End If

        raceImagePictureBox.Load("./media/" & imageName)
    End Sub

    ''' <summary>
    ''' Slots are numbered 1 to 6 here; the refresh gives the clicked slot a sunken border, and the
    ''' portrait combo writes into it.
    ''' </summary>
    Private Sub racePortrait1PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait1PictureBox.Click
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
    ''' <summary>
    ''' Copies all of _currentRace into the controls. The six portrait names come from the male or
    ''' female array, indexes 0 to 5, depending on the sex radio. Setting the text and number boxes
    ''' raises their changed handlers, which write the same values back into _currentRace and call
    ''' CheckValidRace again.
    ''' </summary>
    Private Sub RefreshRaceDetails()
        CheckValidRace()

        Dim portrait1 As String
        Dim portrait2 As String
        Dim portrait3 As String
        Dim portrait4 As String
        Dim portrait5 As String
        Dim portrait6 As String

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

        ' Portrait 1
        If portrait1 = "" Then
            racePortrait1PictureBox.Image = Nothing
        Else
            racePortrait1PictureBox.Image = Image.FromFile("./media/" & portrait1)
        End If
        ' Only the selected slot gets the Fixed3D border; the other five get FixedSingle, so
        ' exactly one looks selected.
        If _currentPortrait = 1 Then
            racePortrait1PictureBox.BorderStyle = BorderStyle.Fixed3D
        Else
            racePortrait1PictureBox.BorderStyle = BorderStyle.FixedSingle
        End If

        ' Portrait 2
        If portrait2 = "" Then
            racePortrait2PictureBox.Image = Nothing
        Else
            racePortrait2PictureBox.Image = Image.FromFile("./media/" & portrait2)
        End If
        If _currentPortrait = 2 Then
            racePortrait2PictureBox.BorderStyle = BorderStyle.Fixed3D
        Else
            racePortrait2PictureBox.BorderStyle = BorderStyle.FixedSingle
        End If

        ' Portrait 3
        If portrait3 = "" Then
            racePortrait3PictureBox.Image = Nothing
        Else
            racePortrait3PictureBox.Image = Image.FromFile("./media/" & portrait3)
        End If
        If _currentPortrait = 3 Then
            racePortrait3PictureBox.BorderStyle = BorderStyle.Fixed3D
        Else
            racePortrait3PictureBox.BorderStyle = BorderStyle.FixedSingle
        End If

        ' Portrait 4
        If portrait4 = "" Then
            racePortrait4PictureBox.Image = Nothing
        Else
            racePortrait4PictureBox.Image = Image.FromFile("./media/" & portrait4)
        End If
        If _currentPortrait = 4 Then
            racePortrait4PictureBox.BorderStyle = BorderStyle.Fixed3D
        Else
            racePortrait4PictureBox.BorderStyle = BorderStyle.FixedSingle
        End If

        ' Portrait 5
        If portrait5 = "" Then
            racePortrait5PictureBox.Image = Nothing
        Else
            racePortrait5PictureBox.Image = Image.FromFile("./media/" & portrait5)
        End If
        If _currentPortrait = 5 Then
            racePortrait5PictureBox.BorderStyle = BorderStyle.Fixed3D
        Else
            racePortrait5PictureBox.BorderStyle = BorderStyle.FixedSingle
        End If

        ' Portrait 6
        If portrait6 = "" Then
            racePortrait6PictureBox.Image = Nothing
        Else
            racePortrait6PictureBox.Image = Image.FromFile("./media/" & portrait6)
        End If
        If _currentPortrait = 6 Then
            racePortrait6PictureBox.BorderStyle = BorderStyle.Fixed3D
        Else
            racePortrait6PictureBox.BorderStyle = BorderStyle.FixedSingle
        End If

        raceNameTextBox.Text = _currentRace.Name
        raceDescriptionTextBox.Text = _currentRace.Description

        ' A NumericUpDown throws ArgumentOutOfRangeException if the value lies outside its Minimum
        ' and Maximum, so the modifiers must fit the controls' ranges.
        raceStrModNumberBox.Value = _currentRace.StrengthModifier
        raceDexModNumBox.Value = _currentRace.DexterityModifier
        raceIntModNumBox.Value = _currentRace.IntelligenceModifier

        ' Uses the same radio priority as raceImagesComboBox_SelectedIndexChanged: unknown, then
        ' male, otherwise female.
        Dim raceImg As String = ""
        If unknownRaceImageRadioButton.Checked Then
            raceImg = _currentRace.UnknownSexImage
        ElseIf maleRaceImageComboBox.Checked Then
            raceImg = _currentRace.MaleImage
        Else
            raceImg = _currentRace.FemaleImage
        End If
        DisplayRaceImage(raceImg)
    End Sub
    Private Sub racePortraitMailRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortraitMailRadioButton.CheckedChanged
        ' Changing sex moves the selection back to slot 1. The handler runs for both buttons in
        ' one switch, and each run redraws from the current radio state.
        _currentPortrait = 1
        RefreshRaceDetails()
    End Sub
    Private Sub racePortraitFemailRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortraitFemailRadioButton.CheckedChanged
        _currentPortrait = 1
        RefreshRaceDetails()
    End Sub
    ''' <summary>
    ''' Slot numbers are 1-based and the arrays are 0-based, so slot 3 writes index 2 of whichever
    ''' sex is checked.
    ''' </summary>
    Private Sub racePortraitsComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortraitsComboBox.SelectedIndexChanged
        If racePortraitMailRadioButton.Checked Then
            _currentRace.MalePortrait(_currentPortrait - 1) = racePortraitsComboBox.Text
        Else
            _currentRace.FemalePortrait(_currentPortrait - 1) = racePortraitsComboBox.Text
        End If
        RefreshRaceDetails()
    End Sub
    Private Sub raceNameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceNameTextBox.TextChanged
        ' Edits go straight into _currentRace on every keystroke, with no separate apply step.
        _currentRace.Name = raceNameTextBox.Text
        CheckValidRace()
    End Sub
    Private Sub raceDescriptionTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceDescriptionTextBox.TextChanged
        _currentRace.Description = raceDescriptionTextBox.Text
        CheckValidRace()
    End Sub
    Private Sub raceStrModNumberBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceStrModNumberBox.ValueChanged
        _currentRace.StrengthModifier = raceStrModNumberBox.Value
        CheckValidRace()
    End Sub
    Private Sub raceDexModNumBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceDexModNumBox.ValueChanged
        _currentRace.DexterityModifier = raceDexModNumBox.Value
        CheckValidRace()
    End Sub
    Private Sub raceIntModNumBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceIntModNumBox.ValueChanged
        _currentRace.IntelligenceModifier = raceIntModNumBox.Value
        CheckValidRace()
    End Sub
#End Region

End Class
