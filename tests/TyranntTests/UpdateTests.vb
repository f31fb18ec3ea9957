Imports System.IO

''' <summary>
''' A second server stand-in of a newer version (0.1.7, on ports 8741 to 8743) whose files folder
''' holds stale.dat, missing.dat, same.dat and a changed TyranntUpdater.exe.config, and a game
''' folder made from this one, pointed at it, where stale.dat is old and missing.dat is missing.
''' </summary>
Public Class UpdateWorld
    Implements IDisposable

    ''' <summary>
    ''' Each fixture gets its own folder under the temp path, so several runs never share server
    ''' copies or game folders, and Dispose can find every process started from it by this path.
    ''' </summary>
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Ui.Unique("tyrannt"))
    Public ReadOnly Files As String = Path.Combine(Root, "files")
    Private ReadOnly _server As Diagnostics.Process

    Public Sub New()
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        ' The server is copied from the built game folder three levels above the test output, so
        ' the original server's config stays untouched.
        Copy(Path.Combine(here, "..", "..", "..", "game", "server"), Path.Combine(Root, "server"))
        Dim config As String = Path.Combine(Root, "server", "TyranntServer.exe.config")
        ' Every address whose port starts with 873 is moved to 874 (":8733" becomes ":8743"), both
        ' after a colon and at the start of a quoted value. The version is raised from 0.1.6 to
        ' 0.1.7, and the files folder becomes the absolute Files path.
        File.WriteAllText(config, File.ReadAllText(config).Replace(":873", ":874").Replace("""873", """874").Replace("""0.1.6""", """0.1.7""").Replace("""files""", """" & Files & """"))
        Directory.CreateDirectory(Files)
        ' "new contents" is 12 characters, which is the size the client test expects for stale.dat
        ' in the work file.
        File.WriteAllText(Path.Combine(Files, "stale.dat"), "new contents")
        File.WriteAllText(Path.Combine(Files, "missing.dat"), "fresh")
        File.WriteAllText(Path.Combine(Files, "same.dat"), "same")
        _server = Desktop.Start(Path.Combine(Root, "server"), "TyranntServer.exe")
        ' The wait gives the started server time to open its ports before the first test calls it.
        Threading.Thread.Sleep(3000)
    End Sub

    ''' <summary>
    ''' A new game folder: a copy of the test's own, with its programs pointed at this server.
    ''' </summary>
    Public Function NewGame() As String
        ' Each test gets a fresh game folder, so what one test's updater downloads cannot change
        ' what another test's client sees.
        Dim game As String = Path.Combine(Root, Ui.Unique("game"))
        Copy(AppDomain.CurrentDomain.BaseDirectory, game)
        For Each program In {"TyranntOnlineFClient.exe.config", "TyranntUpdater.exe.config"}
            ' Only the client's and the updater's configs are repointed, with the same 873 to 874
            ' rule the server config gets.
            File.WriteAllText(Path.Combine(game, program), File.ReadAllText(Path.Combine(game, program)).Replace(":873", ":874"))
        Next
        ' The server's updater config is the game's own plus a trailing comment, so it always
        ' differs from the game's copy and the client has to fetch it.
        File.WriteAllText(Path.Combine(Files, "TyranntUpdater.exe.config"), File.ReadAllText(Path.Combine(game, "TyranntUpdater.exe.config")) & "<!-- 0.1.7 -->")
        ' stale.dat differs from the server's copy, same.dat matches it, and missing.dat is left
        ' out, so only the first two belong in a work file.
        File.WriteAllText(Path.Combine(game, "stale.dat"), "old")
        File.WriteAllText(Path.Combine(game, "same.dat"), "same")
        Return game
    End Function

    ''' <summary>
    ''' The copy recurses into subfolders. File.Copy does not overwrite, so the target has to be
    ''' new, which the unique game and root names ensure.
    ''' </summary>
    Private Shared Sub Copy(ByVal source As String, ByVal target As String)
        Directory.CreateDirectory(target)
        For Each f In Directory.GetFiles(source)
            File.Copy(f, Path.Combine(target, Path.GetFileName(f)))
        Next
        For Each d In Directory.GetDirectories(source)
            Copy(d, Path.Combine(target, Path.GetFileName(d)))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Desktop.Stop(_server)
        ' Programs that the client or the updater start on their own are not tracked by a test. So
        ' any mono process whose command line mentions Root is killed, reading /proc as Linux
        ' exposes it.
        For Each p In Diagnostics.Process.GetProcessesByName("mono").Concat(Diagnostics.Process.GetProcessesByName("mono-sgen"))
            Try
                ' A process can exit or become unreadable between listing and reading, so errors
                ' are ignored.
                If File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(Root) Then p.Kill()
            Catch ex As Exception
            End Try
        Next
        ' Deletion comes last, after every process that might hold a file in Root is gone.
        Directory.Delete(Root, True)
    End Sub
End Class

''' <summary>
''' xUnit builds a single UpdateWorld for all tests in this class and disposes it after the last
''' one, so each test makes its own game folder.
''' </summary>
Public Class UpdateTests
    Implements IClassFixture(Of UpdateWorld)
    Private ReadOnly _world As UpdateWorld

    Public Sub New(ByVal world As UpdateWorld)
        _world = world
    End Sub

    <Fact>
    Public Sub AnOlderClientListsOnlyChangedOrMissingFilesAndStartsTheUpdater()
        Dim game As String = _world.NewGame()
        Dim client As Diagnostics.Process = Desktop.Start(game, "TyranntOnlineFClient.exe")
        Try
            Dim question As String = Desktop.WaitWindow("Update client to 0.1.7")
            Assert.NotEqual("", question)
            Desktop.Type(question, "Return")
            Assert.NotEqual("", Desktop.WaitWindow("Tyrannt Updater"))
            Dim work As XElement = XElement.Load(Path.Combine(game, "updater", "workfile.xml"))
            ' Sorting names in descending order puts stale.dat before missing.dat, so the check
            ' holds whatever order the work file uses.
            Assert.Equal({"stale.dat", "missing.dat"}, work.<file>.Select(Function(f) f.@name).OrderByDescending(Function(n) n))
            Assert.Equal("12", work.<file>.First(Function(f) f.@name = "stale.dat").@size)
            ' The updater's own files come through the client's updater form before it starts.
            Assert.Equal(File.ReadAllText(Path.Combine(_world.Files, "TyranntUpdater.exe.config")), File.ReadAllText(Path.Combine(game, "TyranntUpdater.exe.config")))
        Finally
            Desktop.Stop(client)
        End Try
    End Sub

    <Fact>
    Public Sub TheUpdaterDownloadsTheListedFilesAndFinishStartsTheClient()
        Dim game As String = _world.NewGame()
        ' The work file is written by hand, so the updater is tested without going through the
        ' client first.
        Dim work As XElement = <files>
                                   <file name="stale.dat" size="12" action="download"/>
                                   <file name="missing.dat" size="5" action="download"/>
                               </files>
        work.Save(Path.Combine(game, "updater", "workfile.xml"))
        Dim updater As Diagnostics.Process = Desktop.Start(game, "TyranntUpdater.exe")
        Try
            Dim window As String = Desktop.WaitWindow("Tyrannt Updater")
            Assert.NotEqual("", window)
            Dim started As DateTime = Now
            ' Polling stops when missing.dat appears or the shared time limit passes, whichever
            ' comes first.
            While Not File.Exists(Path.Combine(game, "missing.dat")) And Now - started < TimeSpan.FromSeconds(Ui.Seconds)
                Threading.Thread.Sleep(200)
            End While
            ' The extra second lets the downloads that are still running finish before their
            ' contents are compared.
            Threading.Thread.Sleep(1000)
            For Each name In {"stale.dat", "missing.dat"}
                Assert.Equal(File.ReadAllText(Path.Combine(_world.Files, name)), File.ReadAllText(Path.Combine(game, name)))
            Next
            Desktop.Type(window, "Return")
            ' The client's update question reappearing is how the test sees that Finish started
            ' the client.
            Assert.NotEqual("", Desktop.WaitWindow("Update client to 0.1.7"))
        Finally
            Desktop.Stop(updater)
        End Try
    End Sub

    <Fact>
    Public Sub AFileTheServerCannotGiveIsReportedAndTheClientIsNotStarted()
        Dim game As String = _world.NewGame()
        ' gone.dat is not in the server's files folder, so this download has to fail.
        Dim work As XElement = <files><file name="gone.dat" size="3" action="download"/></files>
        work.Save(Path.Combine(game, "updater", "workfile.xml"))
        Dim updater As Diagnostics.Process = Desktop.Start(game, "TyranntUpdater.exe")
        Try
            Dim failed As String = Desktop.WaitWindow("Update Failed")
            Assert.NotEqual("", failed)
            Desktop.Type(failed, "Return")
            Assert.True(updater.WaitForExit(10000))
            ' An empty search result means no visible client window, so the client was not
            ' started.
            Assert.Equal("", Desktop.Xdotool("search --onlyvisible --name ""Update client to 0.1.7"""))
        Finally
            Desktop.Stop(updater)
        End Try
    End Sub

    <Fact>
    Public Sub AClientThatCannotReachTheServerSaysSoAtTheHandshake()
        Dim game As String = _world.NewGame()
        Dim config As String = Path.Combine(game, "TyranntOnlineFClient.exe.config")
        ' The client's last port is moved to 8739, the same port Ui.Connect uses for a server that
        ' is down.
        File.WriteAllText(config, File.ReadAllText(config).Replace(":8743", ":8739"))
        Dim client As Diagnostics.Process = Desktop.Start(game, "TyranntOnlineFClient.exe")
        Try
            Assert.NotEqual("", Desktop.WaitWindow("Fatal Error trying to handshake with server"))
        Finally
            Desktop.Stop(client)
        End Try
    End Sub
End Class
