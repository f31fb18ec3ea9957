Imports TyranntOnlineFClient

Public Class ClientStartTests
    <Fact>
    Public Sub ClientShakesHandsAndTheAdminLogsOnToTheAdminConsole()
        ' Desktop.Start runs the client under mono as its own process, with the test folder as its
        ' working directory.
        Dim client As Diagnostics.Process = Desktop.Start(Environment.CurrentDirectory, "TyranntOnlineFClient.exe")
        Try
            ' WaitWindow returns "" when no window with that title shows within the time limit, so
            ' the assert below fails in that case.
            Dim logOn As String = Desktop.WaitWindow("Please log on")
            Assert.NotEqual("", logOn)
            ' The username admin and password admin are typed, and Tab and Return are sent as
            ' keys.
            Desktop.Type(logOn, "admin", "Tab", "admin", "Return")
            Assert.NotEqual("", Desktop.WaitWindow("Adminstrator Console"))
        Finally
            ' The client is stopped in Finally, so a failed assert does not leave the process
            ' running.
            Desktop.Stop(client)
        End Try
    End Sub

    <Fact>
    Public Sub RegisterGivesANewPlayerAndRefusesATakenName()
        Dim name As String = Ui.Unique("reg")
        Dim dlg As New RegisterControl
        ' The lambda captures the variables dlg and name rather than their values, so the
        ' reassignments further down make the same fill work on each new form with the current
        ' name.
        Dim fill = Function()
                       dlg.usernameTextBox.Text = name
                       dlg.aliasTextBox.Text = name & "Alias"
                       dlg.passwordTextBox.Text = "secret"
                       dlg.RepeatPasswordTextBox.Text = "secret"
                       dlg.emailTextBox.Text = name & "@test.org"
                       Return dlg.OK_Button.Enabled AndAlso Ui.Click(dlg.OK_Button)
                   End Function
        Assert.Equal(1, Ui.Run(Sub() dlg.ShowDialog(), fill))
        Assert.Equal(DialogResult.OK, dlg.DialogResult)
        ' A new registration gets user group 2, while the admin's main form further down is given
        ' group 1.
        Assert.Equal(2, dlg.UserGroup)
        Assert.Equal(name & "Alias", dlg.UserAlias)

        Dim again As New RegisterControl
        dlg = again
        ' The same name is sent again, and the title "Username already taken" must appear before
        ' Cancel is clicked.
        Assert.Equal(3, Ui.Run(Sub() again.ShowDialog(), fill,
                               Function() again.Text = "Username already taken",
                               Function() Ui.Click(again.Cancel_Button)))
        Assert.Equal(DialogResult.Cancel, again.DialogResult)

        ' With the server down the failure is shown and the form can be sent again.
        Dim down As New RegisterControl
        dlg = down
        ' A fresh name is used so that the failure here cannot come from a taken name.
        name = Ui.Unique("reg")
        Ui.Connect(down, False)
        Assert.Equal(4, Ui.Run(Sub() down.ShowDialog(), fill,
                               Function() Ui.Answer("Fatal Logon Error", "OK"),
                               Function() down.usernameTextBox.Enabled AndAlso down.passwordTextBox.Enabled,
                               Function() Ui.Click(down.Cancel_Button)))
    End Sub

    <Fact>
    Public Sub LogOnRefusesAWrongPasswordAndTakesTheRightOne()
        Dim name As String = Ui.Unique("log")
        Server.Register(name)
        Dim dlg As New LogonControl
        ' The call returns a step function for the given password, and it reads dlg when it runs,
        ' so it also works on the form created further down.
        Dim logOn = Function(password As String) Function()
                                                    dlg.usernameTextbox.Text = name
                                                    dlg.passwordTextBox.Text = password
                                                    Return Ui.Click(dlg.OK_Button)
                                                End Function
        ' The wrong password must set the title to "[#]badlogin" before the right one is sent.
        Assert.Equal(3, Ui.Run(Sub() dlg.ShowDialog(), logOn("wrong"),
                               Function() dlg.Text = "[#]badlogin",
                               logOn("secret")))
        Assert.Equal(DialogResult.OK, dlg.DialogResult)
        Assert.Equal(2, dlg.UserGroup)
        Assert.Equal(name, dlg.UserAlias)

        ' With the server down the failure shows in the title and the form can be sent again.
        dlg = New LogonControl
        Ui.Connect(dlg, False)
        Assert.Equal(3, Ui.Run(Sub() dlg.ShowDialog(), logOn("secret"),
                               Function() dlg.Text <> "Please log on" AndAlso Not dlg.Text.StartsWith("[#]") AndAlso dlg.passwordTextBox.Enabled,
                               Function() Ui.Click(dlg.Cancel_Button)))
    End Sub

    ''' <summary>
    ''' The main form of a new player, name, who has one character, charName.
    ''' </summary>
    Private Shared Function NewMainForm(ByRef name As String, ByRef token As String, ByRef charName As String) As mainForm
        ' The three ByRef parameters hand the new player's name, token and character name back to
        ' the caller.
        name = Ui.Unique("main")
        token = Server.Register(name).TokenString
        charName = Ui.Unique("Hero")
        Server.Characters.NewCharacter(token, charName)
        Dim frm As New mainForm
        ' Group 2 is the group a new registration returns in the register test.
        frm.SetDetails(token, name, 2)
        Return frm
    End Function

    <Fact>
    Public Sub MainFormListsThePlayerRefreshesUsersDeletesACharacterAndLogsOut()
        ' The strings are set to "" only because they are passed ByRef, and NewMainForm overwrites
        ' them.
        Dim name As String = "", token As String = "", charName As String = ""
        Dim frm As mainForm = NewMainForm(name, token, charName)
        Dim other As String = Ui.Unique("late")
        Assert.Equal(6, Ui.Run(Sub() frm.ShowDialog(),
                               Function() frm.usersListView.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = name),
                               Function() Ui.Ask(Function() Server.Register(other)) IsNot Nothing AndAlso Ui.Press(frm.refreshSocialToolStripButton),
                               Function() frm.usersListView.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = other),
                               Function()
                                   Dim row = frm.charactersListView.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = charName)
                                   If row Is Nothing OrElse Not frm.charactersListView.Enabled Then Return False
                                   row.Selected = True
                                   ' The delete menu item is clicked directly, with the
                                   ' character's row selected.
                                   frm.DeleteToolStripMenuItem.PerformClick()
                                   Return True
                               End Function,
                               Function() frm.charactersListView.Enabled AndAlso frm.charactersListView.Items.Count = 0,
                               Function() Ui.Click(frm.logoutToolStripButton)))
        Assert.False(frm.Visible)
        ' After logout, the token given to the form gets a "[#]failed" reply instead of a
        ' character list.
        Assert.StartsWith("[#]failed", Server.Characters.GetCharacters(token))
    End Sub

    <Fact>
    Public Sub MainFormReportsAFailedDeleteAndAServerItCannotReach()
        Dim name As String = "", token As String = "", charName As String = ""
        Dim frm As mainForm = NewMainForm(name, token, charName)
        Assert.Equal(6, Ui.Run(Sub() frm.ShowDialog(),
                               Function()
                                   Dim row = frm.charactersListView.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = charName)
                                   If row Is Nothing OrElse Not frm.charactersListView.Enabled Then Return False
                                   ' Deleted elsewhere first, so the form's delete is refused.
                                   Ui.Ask(Function() Server.Characters.DeleteCharacter(token, Server.IdOf(Server.Characters.GetCharacters(token), charName)))
                                   row.Selected = True
                                   frm.DeleteToolStripMenuItem.PerformClick()
                                   Return True
                               End Function,
                               Function() Ui.Answer("Delete Character Failed", "OK"),
                               Function()
                                   If Not frm.charactersListView.Enabled Then Return False
                                   ' The refresh after this call must end in "Get Users Failed".
                                   Ui.Connect(frm, False)
                                   Return Ui.Press(frm.refreshSocialToolStripButton)
                               End Function,
                               Function() Ui.Answer("Get Users Failed", "OK"),
                               Function() frm.statusToolStripLabel.Text = "" AndAlso Ui.Click(frm.logoutToolStripButton),
                               Function() Ui.Answer("Debug Information - Logout Failed", "OK")))
        Assert.False(frm.Visible)
    End Sub

    <Fact>
    Public Sub MainFormShowsAnAdminEveryColumnOfTheUsers()
        Dim token As String = Server.AdminToken()
        Dim frm As New mainForm
        ' Group 1 is given here, and the step below needs five user columns for the admin.
        frm.SetDetails(token, "admin", 1)
        Assert.Equal(1, Ui.Run(Sub() frm.ShowDialog(),
                               Function() Ui.Row(frm.usersListView, 1, "admin") IsNot Nothing AndAlso frm.usersListView.Columns.Count = 5 AndAlso Ui.Close(frm)))
    End Sub
End Class
