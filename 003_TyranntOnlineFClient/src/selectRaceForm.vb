''' <summary>
''' A form where the player picks a sex, a race and one of six portraits for a character the service
''' already holds. Init loads the character XML and asks for the race list. Each reply comes back
''' through a Completed handler on the WithEvents client, which fills the combo box or loads the
''' chosen race and then redraws through RefreshForm. The choices live in _char and _portraitNumber,
''' and CheckValid enables Next only once a race, a sex and a portrait are all set. Next sends the
''' choices and opens the guild form with the XML the service returns; Cancel deletes the character
''' and closes the form.
''' </summary>
Public Class selectRaceForm

    ''' <summary>
    ''' Session token passed with every service call.
    ''' </summary>
    Private _token As String

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive the Completed event of each async
    ''' call.
    ''' </summary>
    Private WithEvents _client As New TyranntOnlineCharacterService.TyranntCharacterServiceClient

    ''' <summary>
    ''' Character being built; its RaceID, IsMale and RacePortraitName are what Next sends, and a
    ''' RaceID of -1 counts as no race chosen.
    ''' </summary>
    Private _char As New TyranntEngine.PlayerCharacter

    ''' <summary>
    ''' Race last loaded from the service; an empty Description tells RefreshForm that no race has
    ''' been loaded yet.
    ''' </summary>
    Private _currentRace As New TyranntEngine.CharacterRace

    ''' <summary>
    ''' Maps each race name shown in the combo box to its id string; because names are the keys, a
    ''' repeated name keeps only the later id.
    ''' </summary>
    Private _raceTable As New Hashtable

    ''' <summary>
    ''' Box number 1 to 6 of the picked portrait, or -1 for none; RefreshForm uses it only to draw
    ''' the sunken border.
    ''' </summary>
    Private _portraitNumber As Integer = -1

    ''' <summary>
    ''' Stores the token, fills _char from the XML and starts the race list request, whose reply
    ''' arrives later in _client_GetRacesCompleted.
    ''' </summary>
    Public Sub Init(ByVal token As String, ByVal charXML As String)
        _token = token
        _char.LoadXML(charXML)
        _client.GetRacesAsync(_token)
    End Sub

    Private Sub _client_GetRacesCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetRacesCompletedEventArgs) Handles _client.GetRacesCompleted
        'load the table
        Dim raceId As String
        Dim raceName As String

        ' A failed call, or a reply containing "[#]", which is an error message rather than race
        ' XML, is fatal. FatalError never returns, so the parsing below never sees it.
        If e.Error IsNot Nothing Then FatalError(e.Error.Message)
        If e.Result.Contains("[#]") Then
            FatalError(e.Result)
        End If

        ' Cleared before refilling so a repeated reply does not list the races twice.
        raceComboBox.Items.Clear()

        Dim stringReader As New System.IO.StringReader(e.Result)
        Dim xml As XElement = XElement.Load(stringReader)

        ' Takes every race element at any depth, each expected to carry an id attribute and a name
        ' child.
        Dim result As IEnumerable(Of XElement) = _
       From el In xml.Descendants("race") Select el


        For Each resultElement As XElement In result
            ' For example, <race id="3"><name>Elf</name></race> adds "Elf" to the combo box and
            ' maps "Elf" to "3" in the table.
            raceId = resultElement.@id
            raceName = resultElement.<name>.Value

            _raceTable.Item(raceName) = raceId
            raceComboBox.Items.Add(raceName)
        Next

        ' No race is loaded yet at this point, so the redraw shows the placeholder image.
        RefreshForm()
    End Sub

    Private Sub selectRaceForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Uses the name loaded in Init. CheckValid here leaves Next disabled until every choice is
        ' made.
        Me.Text = _char.Name & " Select your Sex and Race"
        CheckValid()
    End Sub

    ''' <summary>
    ''' After the box is closed, End stops the whole application at once, so no further handlers
    ''' run.
    ''' </summary>
    Private Sub FatalError(ByVal message As String)
        MessageBox.Show(message, "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End
    End Sub

    ''' <summary>
    ''' Redraws everything from _currentRace, the radio buttons and _portraitNumber, then runs
    ''' CheckValid; every selection handler ends by calling this.
    ''' </summary>
    Private Sub RefreshForm()

        Dim statString As String

        ' Each redraw loads the images again, so those shown before are disposed and their files
        ' let go.
        For Each pb As PictureBox In New PictureBox() {raceDescPictureBox, racePortrait1PictureBox, racePortrait2PictureBox, racePortrait3PictureBox, racePortrait4PictureBox, racePortrait5PictureBox, racePortrait6PictureBox}
            If pb.Image IsNot Nothing Then pb.Image.Dispose()
            pb.Image = Nothing
        Next

        If Not _currentRace.Description = "" Then
            raceDescriptionTextBox.Text = _currentRace.Description & vbCrLf
            ' Only non-zero modifiers are listed. With Strength 2, Dexterity 0 and Intelligence -1
            ' the text gains "<Name> Get 2 Strength -1 Intellegence".
            statString = ""
            If Not _currentRace.StrengthModifier = 0 Then
                statString = statString & _currentRace.StrengthModifier.ToString & " Strength "
            End If

            If Not _currentRace.DexterityModifier = 0 Then
                statString = statString & _currentRace.DexterityModifier.ToString & " Dexterity "
            End If

            If Not _currentRace.IntelligenceModifier = 0 Then
                statString = statString & _currentRace.IntelligenceModifier.ToString & " Intellegence"
            End If

            If Not statString = "" Then
                raceDescriptionTextBox.Text = raceDescriptionTextBox.Text & _currentRace.Name & " Get " & statString
            End If

            ' Paths are relative to the working directory's media folder. Each sex has six
            ' portraits, with index 0 to 5 shown in boxes 1 to 6.
            If maleRadioButton.Checked Then
                raceDescPictureBox.Image = Image.FromFile("./media/" & _currentRace.MaleImage)
                racePortrait1PictureBox.Image = Image.FromFile("./media/" & _currentRace.MalePortrait(0))
                racePortrait2PictureBox.Image = Image.FromFile("./media/" & _currentRace.MalePortrait(1))
                racePortrait3PictureBox.Image = Image.FromFile("./media/" & _currentRace.MalePortrait(2))
                racePortrait4PictureBox.Image = Image.FromFile("./media/" & _currentRace.MalePortrait(3))
                racePortrait5PictureBox.Image = Image.FromFile("./media/" & _currentRace.MalePortrait(4))
                racePortrait6PictureBox.Image = Image.FromFile("./media/" & _currentRace.MalePortrait(5))
            ElseIf femaleRadioButton.Checked Then
                raceDescPictureBox.Image = Image.FromFile("./media/" & _currentRace.FemaleImage)
                racePortrait1PictureBox.Image = Image.FromFile("./media/" & _currentRace.FemalePortrait(0))
                racePortrait2PictureBox.Image = Image.FromFile("./media/" & _currentRace.FemalePortrait(1))
                racePortrait3PictureBox.Image = Image.FromFile("./media/" & _currentRace.FemalePortrait(2))
                racePortrait4PictureBox.Image = Image.FromFile("./media/" & _currentRace.FemalePortrait(3))
                racePortrait5PictureBox.Image = Image.FromFile("./media/" & _currentRace.FemalePortrait(4))
                racePortrait6PictureBox.Image = Image.FromFile("./media/" & _currentRace.FemalePortrait(5))
            Else
                ' With neither sex checked, only the sex-neutral picture is shown and no portrait
                ' can be picked.
                raceDescPictureBox.Image = Image.FromFile("./media/" & _currentRace.UnknownSexImage)
                racePortrait1PictureBox.Image = Nothing
                racePortrait2PictureBox.Image = Nothing
                racePortrait3PictureBox.Image = Nothing
                racePortrait4PictureBox.Image = Nothing
                racePortrait5PictureBox.Image = Nothing
                racePortrait6PictureBox.Image = Nothing
            End If
            ' The picked box is drawn sunken and the other five are drawn flat, so the choice
            ' stays visible after every redraw.
            If _portraitNumber = 1 Then
                racePortrait1PictureBox.BorderStyle = BorderStyle.Fixed3D
            Else
                racePortrait1PictureBox.BorderStyle = BorderStyle.FixedSingle
            End If

            If _portraitNumber = 2 Then
                racePortrait2PictureBox.BorderStyle = BorderStyle.Fixed3D
            Else
                racePortrait2PictureBox.BorderStyle = BorderStyle.FixedSingle
            End If

            If _portraitNumber = 3 Then
                racePortrait3PictureBox.BorderStyle = BorderStyle.Fixed3D
            Else
                racePortrait3PictureBox.BorderStyle = BorderStyle.FixedSingle
            End If

            If _portraitNumber = 4 Then
                racePortrait4PictureBox.BorderStyle = BorderStyle.Fixed3D
            Else
                racePortrait4PictureBox.BorderStyle = BorderStyle.FixedSingle
            End If

            If _portraitNumber = 5 Then
                racePortrait5PictureBox.BorderStyle = BorderStyle.Fixed3D
            Else
                racePortrait5PictureBox.BorderStyle = BorderStyle.FixedSingle
            End If

            If _portraitNumber = 6 Then
                racePortrait6PictureBox.BorderStyle = BorderStyle.Fixed3D
            Else
                racePortrait6PictureBox.BorderStyle = BorderStyle.FixedSingle
            End If

        Else
            ' No race has been loaded, so the form shows the placeholder picture and clears both
            ' sex choices.
            raceDescriptionTextBox.Text = ""
            racePortrait1PictureBox.Image = Nothing
            racePortrait2PictureBox.Image = Nothing
            racePortrait3PictureBox.Image = Nothing
            racePortrait4PictureBox.Image = Nothing
            racePortrait5PictureBox.Image = Nothing
            racePortrait6PictureBox.Image = Nothing
            raceDescPictureBox.Image = Image.FromFile("./media/csd.png")
            maleRadioButton.Checked = False
            femaleRadioButton.Checked = False
        End If

        CheckValid()

    End Sub


    ''' <summary>
    ''' Looks up the id for the chosen name and asks for that race; an empty Text skips the call,
    ''' and the reply goes to _client_GetRaceCompleted.
    ''' </summary>
    Private Sub raceComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceComboBox.SelectedIndexChanged
        If Not raceComboBox.Text = "" Then
            _client.GetRaceAsync(_token, Integer.Parse(CStr(_raceTable.Item(raceComboBox.Text))))
        End If
    End Sub

    ''' <summary>
    ''' Uses the same fatal checks as the race list reply.
    ''' </summary>
    Private Sub _client_GetRaceCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetRaceCompletedEventArgs) Handles _client.GetRaceCompleted
        If e.Error IsNot Nothing Then FatalError(e.Error.Message)
        If e.Result.Contains("[#]") Then
            FatalError(e.Result)
        End If

        ' A new race offers its own portraits, so an earlier pick is dropped.
        _char.RacePortraitName = ""
        _portraitNumber = -1

        ' Copying RaceID into _char is what lets CheckValid see that a race has been chosen.
        _currentRace.LoadXML(e.Result)
        _char.RaceID = _currentRace.RaceID
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Each sex has its own portraits, so a change of sex drops the portrait picked before.
    ''' </summary>
    Private Sub femaleRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles femaleRadioButton.CheckedChanged
        _char.IsMale = False
        _char.RacePortraitName = ""
        _portraitNumber = -1
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Does the same as the female handler, but for the male portraits.
    ''' </summary>
    Private Sub maleRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles maleRadioButton.CheckedChanged
        _char.IsMale = True
        _char.RacePortraitName = ""
        _portraitNumber = -1
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Stores the file name of the first portrait for the current sex. The name, not the box
    ''' number, is what Next sends.
    ''' </summary>
    Private Sub racePortrait1PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait1PictureBox.Click
        If maleRadioButton.Checked Then
            _char.RacePortraitName = _currentRace.MalePortrait(0)
        Else
            _char.RacePortraitName = _currentRace.FemalePortrait(0)
        End If
        _portraitNumber = 1
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Boxes 2 to 6 repeat the same steps with index n minus one, choosing the portrait set by
    ''' _char.IsMale.
    ''' </summary>
    Private Sub racePortrait2PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait2PictureBox.Click
        If _char.IsMale Then
            _char.RacePortraitName = _currentRace.MalePortrait(1)
        Else
            _char.RacePortraitName = _currentRace.FemalePortrait(1)
        End If
        _portraitNumber = 2
        RefreshForm()
    End Sub

    Private Sub racePortrait3PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait3PictureBox.Click
        If _char.IsMale Then
            _char.RacePortraitName = _currentRace.MalePortrait(2)
        Else
            _char.RacePortraitName = _currentRace.FemalePortrait(2)
        End If
        _portraitNumber = 3
        RefreshForm()
    End Sub

    Private Sub racePortrait4PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait4PictureBox.Click
        If _char.IsMale Then
            _char.RacePortraitName = _currentRace.MalePortrait(3)
        Else
            _char.RacePortraitName = _currentRace.FemalePortrait(3)
        End If
        _portraitNumber = 4
        RefreshForm()
    End Sub

    Private Sub racePortrait5PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait5PictureBox.Click
        If _char.IsMale Then
            _char.RacePortraitName = _currentRace.MalePortrait(4)
        Else
            _char.RacePortraitName = _currentRace.FemalePortrait(4)
        End If
        _portraitNumber = 5
        RefreshForm()
    End Sub

    Private Sub racePortrait6PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles racePortrait6PictureBox.Click
        If _char.IsMale Then
            _char.RacePortraitName = _currentRace.MalePortrait(5)
        Else
            _char.RacePortraitName = _currentRace.FemalePortrait(5)
        End If
        _portraitNumber = 6
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Next is enabled only when all three hold: RaceID is not -1, one sex is checked and a
    ''' portrait name is set.
    ''' </summary>
    Private Sub CheckValid()

        Dim valid As Boolean = True

        If _char.RaceID = -1 Then valid = False
        If maleRadioButton.Checked = False And femaleRadioButton.Checked = False Then valid = False
        If _char.RacePortraitName = "" Then valid = False

        If valid = False Then
            nextButton.Enabled = False
        Else
            nextButton.Enabled = True
        End If
    End Sub


    Private Sub canceledButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles canceledButton.Click
        ' Both buttons are disabled so the delete is not sent twice and Next cannot run while it
        ' is pending; the form closes when the reply arrives.
        canceledButton.Enabled = False
        nextButton.Enabled = False
        _client.DeleteCharacterAsync(_token, _char.ID)
    End Sub


    ''' <summary>
    ''' A non-empty Result is taken as an error message. On success or failure the form closes.
    ''' </summary>
    Private Sub _client_DeleteCharacterCompleted(ByVal sender As System.Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.DeleteCharacterCompletedEventArgs) Handles _client.DeleteCharacterCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Delete Character Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Not e.Result = "" Then
            MessageBox.Show(e.Result, "Delete Character Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Me.Close()
    End Sub


    Private Sub nextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextButton.Click
        ' Disabled while the request is pending; on failure the completed handler turns it back on
        ' through CheckValid.
        nextButton.Enabled = False
        _client.SelectRaceAsync(_token, _char.ID, _char.RaceID, _char.IsMale, _char.RacePortraitName)
    End Sub


    ''' <summary>
    ''' On success, e.Result is the character XML handed to the guild form.
    ''' </summary>
    Private Sub _client_SelectRaceCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.SelectRaceCompletedEventArgs) Handles _client.SelectRaceCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Select Race Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CheckValid()
        ElseIf e.Result.Contains("[#]") Then
            ' Replies starting with "[#]failed" get an error box. Other "[#]" replies are shown
            ' plainly, and in both cases the form stays open and Next can be tried again.
            If e.Result.StartsWith("[#]failed") Then
                MessageBox.Show(e.Result, "Select Race Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(e.Result)
            End If
            CheckValid()
        Else
            ' This form is hidden while the guild form runs as a modal dialog, then closed once
            ' that dialog returns.
            Me.Hide()
            Dim NextForm As New selectGuildForm
            NextForm.Init(_token, e.Result)
            NextForm.ShowDialog()
            Me.Close()
        End If
    End Sub


End Class
