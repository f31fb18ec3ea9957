' Shows a newly created character loaded from XML and fills in its race, guild, class, skills and
' items through asynchronous calls to the character service. The player can roll stats, finish, or
' cancel. Init must run before the form loads, because the Load handler reads the token and
' character IDs that Init sets. Each request ends in its own Completed handler, which checks in
' order for a transport error, then a "[#]" message, then XML to display. Cancel deletes the
' character on the server and closes the form whatever the reply.
Imports System.Xml.Linq
Imports System.IO
Imports TyranntEngine

Public Class FinishCharacterForm
    Private _token As String
    ''' <summary>
    ''' Holds the character parsed from the XML given to Init; each successful stat roll reloads it
    ''' with the XML the service returns.
    ''' </summary>
    Private _char As New PlayerCharacter
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below receive each asynchronous call's Completed
    ''' event.
    ''' </summary>
    Private WithEvents _client As New TyranntOnlineCharacterService.TyranntCharacterServiceClient
    ''' <summary>
    ''' These three objects are filled only by their Completed handlers, once the matching lookup
    ''' returns XML.
    ''' </summary>
    Private _currentRace As New TyranntEngine.CharacterRace
    Private _currentGuild As New TyranntEngine.CharacterGuild
    Private _currentClass As New TyranntEngine.CharacterClass

    ''' <summary>
    ''' Must be called before the form is shown, since the Load handler uses _token and the IDs held
    ''' in _char.
    ''' </summary>
    Public Sub Init(ByVal token As String, ByVal characterXML As String)
        _token = token
        _char.LoadXML(characterXML)
    End Sub

    Private Sub FinishCharacterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nameTextBox.Text = _char.Name

        ' All five requests are started at once without waiting, so their Completed handlers can
        ' run in any order; each one fills only its own controls.
        _client.GetRaceAsync(_token, _char.RaceID)
        _client.GetGuildAsync(_token, _char.GuildID)
        _client.GetClassAsync(_token, _char.ClassID)
        _client.GetCharacterSkillsAsync(_token, _char.ID)
        _client.GetCharacterItemsAsync(_token, _char.ID)
    End Sub

    Private Sub _client_GetCharacterItemsCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetCharacterItemsCompletedEventArgs) Handles _client.GetCharacterItemsCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Get Items Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Result.Contains("[#]") Then
            If e.Result.StartsWith("[#]failed") Then
                MessageBox.Show(e.Result, "Get Items Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(e.Result)
            End If
        Else
            ' The reply is expected to hold item elements that each have exactly one name and one
            ' icon child; Single throws if either is missing or repeated.
            Dim strReader As New StringReader(e.Result)
            Dim xElem As XElement = XElement.Load(strReader)
            Dim itemName As String
            Dim iconName As String
            Dim picBox As PictureBox
            ' ptr counts items in document order and picks one of the eight inventory boxes; for
            ' example the ninth item gives ptr 8, falls to Case Else and gets no picture.
            Dim ptr As Integer = 0

            For Each node As XElement In xElem.Descendants("item")
                itemName = (From r As XElement In node.Elements("name") Select CType(r, String)).Single
                iconName = (From r As XElement In node.Elements("icon") Select CType(r, String)).Single
                Select Case ptr
                    Case 0
                        picBox = inv1PictureBox
                    Case 1
                        picBox = inv2PictureBox
                    Case 2
                        picBox = inv3PictureBox
                    Case 3
                        picBox = inv4PictureBox
                    Case 4
                        picBox = inv5PictureBox
                    Case 5
                        picBox = inv6PictureBox
                    Case 6
                        picBox = inv7PictureBox
                    Case 7
                        picBox = inv8PictureBox
                    Case Else
                        picBox = Nothing
                End Select
                If (Not IsNothing(picBox)) Then
                    ' The relative "./media/" path is resolved against the process's current
                    ' directory, and FromFile throws if the icon file is absent.
                    picBox.Image = Bitmap.FromFile("./media/" & iconName)
                End If
                ptr += 1
            Next
        End If
    End Sub

    Private Sub _client_GetCharacterSkillsCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetCharacterSkillsCompletedEventArgs) Handles _client.GetCharacterSkillsCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Get Skills Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Result.Contains("[#]") Then
            If e.Result.StartsWith("[#]failed") Then
                MessageBox.Show(e.Result, "Get Skills Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(e.Result)
            End If
        Else
            Dim strReader As New StringReader(e.Result)
            Dim xElem As XElement = XElement.Load(strReader)
            Dim skillName As String
            'Here we are just extracting the skill names
            skillsListBox.Items.Clear()
            For Each node As XElement In xElem.Descendants("skill")

                skillName = (From r As XElement In node.Elements("name") Select CType(r, String)).Single
                skillsListBox.Items.Add(skillName)
            Next
        End If
    End Sub

    Private Sub _client_GetClassCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetClassCompletedEventArgs) Handles _client.GetClassCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Get Class Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Result.Contains("[#]") Then
            If e.Result.StartsWith("[#]failed") Then
                MessageBox.Show(e.Result, "Get Class Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(e.Result)
            End If
        Else
            _currentClass.LoadXML(e.Result)
            classTextBox.Text = _currentClass.Name
        End If
    End Sub

    Private Sub _client_GetGuildCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetGuildCompletedEventArgs) Handles _client.GetGuildCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Get Guild Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Result.Contains("[#]") Then
            If e.Result.StartsWith("[#]failed") Then
                MessageBox.Show(e.Result, "Get Guild Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(e.Result)
            End If
        Else
            _currentGuild.LoadXML(e.Result)
            guildTextBox.Text = _currentGuild.Name
        End If
    End Sub

    Private Sub _client_GetRaceCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GetRaceCompletedEventArgs) Handles _client.GetRaceCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Get Race Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Result.Contains("[#]") Then
            If e.Result.StartsWith("[#]failed") Then
                MessageBox.Show(e.Result, "Get Race Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(e.Result)
            End If
        Else
            _currentRace.LoadXML(e.Result)
            raceTextBox.Text = _currentRace.Name
            ' The portrait name comes from the character, not from the loaded race, and is loaded
            ' only after the race lookup succeeds.
            racePortraitPictureBox.Image = System.Drawing.Bitmap.FromFile("./media/" & _char.RacePortraitName)
        End If
    End Sub

    ''' <summary>
    ''' Shows the current stats and enables Finish only when CheckValid passes.
    ''' </summary>
    Private Sub RefreshForm()

        strTextBox.Text = _char.Strength.ToString
        dexTextBox.Text = _char.Dexterity.ToString
        IntTextBox.Text = _char.Intelligence.ToString
        If (CheckValid() = False) Then
            finishButton.Enabled = False
        Else
            finishButton.Enabled = True
        End If
    End Sub

    Private Function CheckValid() As Boolean
        ' Or evaluates all three comparisons; if any stat is zero, as before the first roll, the
        ' character is invalid and Finish stays disabled.
        If _char.Strength = 0 Or _char.Dexterity = 0 Or _char.Intelligence = 0 Then
            Return False
        End If

        Return True
    End Function

    Private Sub rollButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rollButton.Click
        ' Roll stays disabled until the reply arrives, so only one GenerateStats request can be
        ' pending at a time.
        rollButton.Enabled = False
        _client.GenerateStatsAsync(_token, _char.ID)
    End Sub

    Private Sub _client_GenerateStatsCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.GenerateStatsCompletedEventArgs) Handles _client.GenerateStatsCompleted
        ' A failed call is shown and Roll is enabled again to retry. A result containing "[#]"
        ' anywhere is treated as a message, not XML; only text starting with "[#]failed" is shown as
        ' an error. On either message the roll button stays disabled.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Generate Stats Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rollButton.Enabled = True
        ElseIf e.Result.Contains("[#]") Then
            If e.Result.StartsWith("[#]failed") Then
                MessageBox.Show(e.Result, "Generate Stats Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(e.Result)
            End If
        Else
            rollButton.Enabled = True
            ' The whole character is replaced with the server's copy carrying the new stats, and
            ' RefreshForm then displays them and re-checks Finish.
            _char.LoadXML(e.Result)
            RefreshForm()
        End If
    End Sub

    Private Sub finishButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finishButton.Click
        ' Finish sends nothing to the service; it only closes the form.
        Me.Close()
    End Sub

    Private Sub canceledButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles canceledButton.Click
        ' Both buttons are disabled while the delete is pending so the player cannot cancel twice
        ' or finish a character that is being deleted.
        canceledButton.Enabled = False
        finishButton.Enabled = False
        _client.DeleteCharacterAsync(_token, _char.ID)
    End Sub

    Private Sub _client_DeleteCharacterCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntOnlineCharacterService.DeleteCharacterCompletedEventArgs) Handles _client.DeleteCharacterCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Delete Character Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Result <> "" Then
            MessageBox.Show(e.Result, "Delete Character Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Me.Close()
    End Sub
End Class
