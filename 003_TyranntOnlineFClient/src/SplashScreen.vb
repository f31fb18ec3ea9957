Imports System.IO
Imports TyranntOnlineFClient.TyranntWelcomeService
Imports TyranntEngine
Imports System.Text.Encoding
Imports TyranntOnlineFClient.TyranntOnlineCharacterService
Imports System.ServiceModel
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Xml.Linq
''' <summary>
''' Runs the client's startup: it shows the splash, sends the client version to the welcome service,
''' and reacts when the reply arrives. If the server reports an error, the process ends. If it asks
''' for an update, GetChangedFiles compares the server's file list with local files, writes a work
''' list, and hands off to the external updater. Otherwise MainRoutine loops through login or
''' registration and opens the admin or player form according to the user group.
''' </summary>
Public NotInheritable Class SplashScreen
    ''' <summary>
    ''' The three version parts are sent in the handshake and also shown as the splash version text,
    ''' so with these values the server receives 0, 1, 6 and the screen shows "0.1.6".
    ''' </summary>
    Dim _clientMajor As Integer = 0
    Dim _clientMinor As Integer = 1
    Dim _clientPatch As Integer = 6
    ''' <summary>
    ''' Declared WithEvents so that the asynchronous handshake reply is delivered to
    ''' _client_HelloCompleted.
    ''' </summary>
    Private WithEvents _client As New WelcomeClient
    Dim _character As New TyranntCharacterServiceClient
    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set title.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' Format version information.
        Version.Text = _clientMajor.ToString() & "." & _clientMinor.ToString() & "." & _clientPatch.ToString()

        ' Copyright info.
        Copyright.Text = My.Application.Info.Copyright
        ' Load fires before the form is visible, so it is shown and painted here, before the
        ' handshake starts.
        Me.Show()
        Me.Refresh()
        Welcome()
    End Sub
    ''' <summary>
    ''' Only failures thrown while starting the call are caught here; failures during the call
    ''' arrive later as e.Error in _client_HelloCompleted.
    ''' </summary>
    Private Sub Welcome()
        Try
            _client.HelloAsync(_clientMajor, _clientMinor, _clientPatch)
        Catch ex As Exception
            Dim frm As New ErrorDlg
            frm.ShowDialog(ex.Message, "Fatal Error trying to handshake with server")
            End
        End Try
    End Sub
    ''' <summary>
    ''' Never returns normally: it ends only when the login dialog is cancelled or when End is
    ''' reached. After each admin or player session closes, the splash is shown again and the login
    ''' dialog reopens.
    ''' </summary>
    Private Sub MainRoutine()
        ' Both dialogs are created once and reused on every pass, so their field values carry over
        ' between attempts.
        Dim dlgRegister As New RegisterControl
        Dim dlgLogin As New LogonControl
        Do
            Select Case dlgLogin.ShowDialog
                Case Windows.Forms.DialogResult.OK
                    ' User group 1 opens the admin form. Any other group opens the player form
                    ' with the token, alias and group.
                    Select Case dlgLogin.UserGroup
                        Case Is = 1
                            ' Admin
                            Me.Hide()
                            Dim frmAdmin As New adminForm
                            frmAdmin.TokenString = dlgLogin.TokenString
                            frmAdmin.AdminUsername = dlgLogin.usernameTextbox.Text
                            frmAdmin.ShowDialog()
                        Case Else
                            ' User
                            Me.Hide()
                            Dim frmMain As New mainForm
                            frmMain.SetDetails(dlgLogin.TokenString, dlgLogin.UserAlias, dlgLogin.UserGroup)
                            frmMain.ShowDialog()
                    End Select

                ' Ignore is the login dialog's signal to register instead. The username typed so
                ' far is copied into the registration dialog.
                Case Windows.Forms.DialogResult.Ignore
                    ' Register
                    dlgRegister.usernameTextBox.Text = dlgLogin.usernameTextbox.Text
                    If dlgRegister.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Select Case dlgRegister.UserGroup
                            Case Is = 1
                                ' Admin
                                Me.Hide()
                                Dim frmAdmin As New adminForm
                                frmAdmin.TokenString = dlgRegister.TokenString
                                frmAdmin.AdminUsername = dlgLogin.usernameTextbox.Text
                                frmAdmin.ShowDialog()
                            Case Else
                                ' User
                                Me.Hide()
                                Dim frmMain As New mainForm
                                frmMain.SetDetails(dlgRegister.TokenString, dlgRegister.UserAlias, dlgRegister.UserGroup)
                                frmMain.ShowDialog()
                        End Select
                    End If

                ' Any result other than OK, Ignore or Cancel skips every branch and just loops
                ' back to the login dialog.
                Case Windows.Forms.DialogResult.Cancel
                    End
            End Select
            Me.Show()
            Me.Refresh()
        Loop
    End Sub
    ''' <summary>
    ''' Checks run in this order: a transport error, then a "[#]" marker in the reply message, then
    ''' the update flag. Each fatal case ends the process before the next check can read e.Result.
    ''' </summary>
    Private Sub _client_HelloCompleted(ByVal sender As Object, ByVal e As TyranntOnlineFClient.TyranntWelcomeService.HelloCompletedEventArgs) Handles _client.HelloCompleted
        ' A handshake that failed on its way is as fatal as one that could not be sent.
        If e.Error IsNot Nothing Then
            Dim frm As New ErrorDlg
            frm.ShowDialog(e.Error.Message, "Fatal Error trying to handshake with server")
            End
        End If
        If e.Result.Message.Contains("[#]") Then
            ' fatal error,
            MessageBox.Show(e.Result.Message, "Fatal Handshaking Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
        ' When an update is required, the reply message carries the server's file list as XML
        ' rather than text.
        If e.Result.UpdateRequired Then
            ' Update
            GetChangedFiles(e.Result.Message, e.Result.ServerVersion)
        Else
            MainRoutine()
        End If
    End Sub

    ''' <summary>
    ''' Both exits end the process, so the declared String is never returned.
    ''' </summary>
    Private Function GetChangedFiles(ByVal filesXMLString As String, ByVal version As String) As String
        Dim filesXmlStringReader As New StringReader(filesXMLString)
        Dim filesXml As XElement = XElement.Load(filesXmlStringReader)

        ' Only files directly in the working folder and in .\media are listed. Subfolders are not
        ' scanned.
        Dim diskDir As New IO.DirectoryInfo(".")

        Dim diskFiles() As IO.FileInfo = diskDir.GetFiles()

        Dim mediaDir As New IO.DirectoryInfo(".\media")
        Dim mediaFiles() As IO.FileInfo = mediaDir.GetFiles()



        ' Look for changes first, build a list of files that need to be downloaded
        Dim newXml As XElement = <files>
                                     <%= From aFile In diskFiles _
                                         Select <file name=<%= aFile.Name %>
                                                     size=<%= aFile.Length %>
                                                     hash=<%= tools.GetFileHash(aFile.FullName) %>/> %>
                                     <%= From aFile In mediaFiles _
                                         Select <file name=<%= aFile.Name %>
                                                     size=<%= aFile.Length %>
                                                     hash=<%= tools.GetFileHash(aFile.FullName) %>/> %>
                                 </files>
        Dim changedFiles As New GameFileCollection
        Dim updaterFiles As New GameFileCollection
        Dim updaterChanged As Boolean = False
        ' Server entries hold name, size and hash as child elements, while the local list built
        ' above uses attributes. Long.Parse throws if a size element is missing or not numeric.
        For Each file As XElement In filesXml.Descendants("file")
            Dim exists As Boolean = False
            Dim name As String = file.<name>.Value
            Dim size As Long = Long.Parse(file.<size>.Value)
            Dim hash As String = file.<hash>.Value
            ' Local files are matched by name alone. A file is queued only when a match has a
            ' different hash, and the search stops at that mismatch.
            For Each newfile As XElement In newXml.Descendants("file")
                If newfile.@name = name Then
                    exists = True
                    If newfile.@hash <> hash Then
                        ' Any name containing "tyranntupdater", in any letter case, goes to the
                        ' separate updater list. For example, a changed TyranntUpdater.exe lands
                        ' there, while a changed game.dll goes to changedFiles.
                        If name.ToLower.Contains("tyranntupdater") Then
                            updaterChanged = True
                            Dim f As New GameFile
                            f.Filename = name
                            f.Action = "download"
                            f.Size = size
                            updaterFiles.Add(f)
                        Else
                            Dim f As New GameFile
                            f.Filename = name
                            f.Action = "download"
                            f.Size = size
                            changedFiles.Add(f)
                        End If
                        Exit For
                    End If
                End If
            Next
            ' A server file with no local file of the same name is always queued for download.
            If Not exists Then
                If name.ToLower.Contains("tyranntupdater") Then
                    updaterChanged = True
                    Dim f As New GameFile
                    f.Filename = name
                    f.Action = "download"
                    f.Size = size
                    updaterFiles.Add(f)
                Else
                    Dim f As New GameFile
                    f.Filename = name
                    f.Action = "download"
                    f.Size = size
                    changedFiles.Add(f)
                End If

            End If
        Next
        ' build a new xml serialized list only containing changed files
        Dim ret As XElement
        ' Only the non-updater files are written out, each with name, size and action attributes.
        ' Updater files are handled here in this process instead.
        ret = <files>
                  <%= From aFile As GameFile In changedFiles _
                      Select <file name=<%= aFile.Filename %>
                                  size=<%= aFile.Size.ToString() %>
                                  action=<%= aFile.Action %>/> %>
              </files>

        If MessageBox.Show("Client is out of date, do you wish to update client?" & vbCrLf & vbCrLf & "Click Ok to update or Cancel to exit client", _
                           "Update client to " & version, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            ' write out the xml file to be used in the updater
            ret.Save(".\updater\workfile.xml")

            ' if we need to update the updater files, do it here, must do this in this forms process, can't update a running process
            If updaterChanged Then
                ' The updater's own files are replaced before it is launched, because a running
                ' executable cannot be overwritten.
                Dim frm As New updaterForm(updaterFiles)
                frm.ShowDialog()
            End If
            ' The full path is wrapped in quotes so that a path containing spaces still launches.
            ' The client then ends so the updater can replace its files.
            Shell("""" & IO.Path.GetFullPath("TyranntUpdater.exe") & """", AppWinStyle.NormalFocus)
            End
        Else
            End
        End If

    End Function
End Class
