Imports TyranntOnlineFClient

Public Class ClientStartTests
    <Fact>
    Public Sub ClientShakesHandsAndTheAdminLogsOnToTheAdminConsole()
        Dim client As Diagnostics.Process = Desktop.Start(Environment.CurrentDirectory, "TyranntOnlineFClient.exe")
        Try
            Dim logOn As String = Desktop.WaitWindow("Please log on")
            Assert.NotEqual("", logOn)
            Desktop.Type(logOn, "admin", "Tab", "admin", "Return")
            Assert.NotEqual("", Desktop.WaitWindow("Adminstrator Console"))
        Finally
            Desktop.Stop(client)
        End Try
    End Sub

    <Fact>
    Public Sub RegisterGivesANewPlayerAndRefusesATakenName()
        Dim name As String = Ui.Unique("reg")
        Dim dlg As New RegisterControl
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
        Assert.Equal(2, dlg.UserGroup)
        Assert.Equal(name & "Alias", dlg.UserAlias)

        Dim again As New RegisterControl
        dlg = again
        Assert.Equal(3, Ui.Run(Sub() again.ShowDialog(), fill,
                               Function() again.Text = "Username already taken",
                               Function() Ui.Click(again.Cancel_Button)))
        Assert.Equal(DialogResult.Cancel, again.DialogResult)
    End Sub

    <Fact>
    Public Sub LogOnRefusesAWrongPasswordAndTakesTheRightOne()
        Dim name As String = Ui.Unique("log")
        Server.Register(name)
        Dim dlg As New LogonControl
        Dim logOn = Function(password As String) Function()
                                                    dlg.usernameTextbox.Text = name
                                                    dlg.passwordTextBox.Text = password
                                                    Return Ui.Click(dlg.OK_Button)
                                                End Function
        Assert.Equal(3, Ui.Run(Sub() dlg.ShowDialog(), logOn("wrong"),
                               Function() dlg.Text = "[#]badlogin",
                               logOn("secret")))
        Assert.Equal(DialogResult.OK, dlg.DialogResult)
        Assert.Equal(2, dlg.UserGroup)
        Assert.Equal(name, dlg.UserAlias)
    End Sub

    <Fact>
    Public Sub MainFormListsThePlayerRefreshesUsersDeletesACharacterAndLogsOut()
        Dim name As String = Ui.Unique("main")
        Dim token As String = Server.Register(name).TokenString
        Dim charName As String = Ui.Unique("Hero")
        Server.Characters.NewCharacter(token, charName)
        Dim frm As New mainForm
        frm.SetDetails(token, name, 2)
        Dim other As String = Ui.Unique("late")
        Assert.Equal(6, Ui.Run(Sub() frm.ShowDialog(),
                               Function() frm.usersListView.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = name),
                               Function() Ui.Ask(Function() Server.Register(other)) IsNot Nothing AndAlso Ui.Press(frm.refreshSocialToolStripButton),
                               Function() frm.usersListView.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = other),
                               Function()
                                   Dim row = frm.charactersListView.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = charName)
                                   If row Is Nothing OrElse Not frm.charactersListView.Enabled Then Return False
                                   row.Selected = True
                                   frm.DeleteToolStripMenuItem.PerformClick()
                                   Return True
                               End Function,
                               Function() frm.charactersListView.Enabled AndAlso frm.charactersListView.Items.Count = 0,
                               Function() Ui.Click(frm.logoutToolStripButton)))
        Assert.False(frm.Visible)
        Assert.StartsWith("[#]failed", Server.Characters.GetCharacters(token))
    End Sub
End Class
