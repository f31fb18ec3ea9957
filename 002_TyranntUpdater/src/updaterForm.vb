' Runs the file jobs listed in an XML work file and then lets the user start the game client. Load
' reads the jobs, sums their sizes into the progress bar maximum, and only then starts the
' background worker. The worker downloads each "download" entry from the welcome service into the
' game folder. It sends progress as bytes-added and label text joined by Chr(254), which the UI
' thread splits apart. Cancelling or an error ends the program; otherwise the exit button becomes
' Finish and launches the client.
Imports TyranntUpdater.TyranntWelcomeService
Imports System.IO
Imports System.Xml


Public Class updaterForm

    ''' <summary>
    ''' Filled once during Load, before the worker starts, and only read by the worker after that.
    ''' </summary>
    Private _jobList As New GameFileCollection
    Private _totalSize As Integer = 0

    Dim WithEvents _client As New WelcomeClient
    Private WithEvents Worker As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Set by the exit button so that RunWorkerCompleted ends the program instead of offering
    ''' Finish.
    ''' </summary>
    Dim cancelled As Boolean = False

    Private Sub updaterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateJobList()

        Worker.WorkerReportsProgress = True
        Worker.WorkerSupportsCancellation = True
        Worker.RunWorkerAsync()
    End Sub

    Private Sub CreateJobList()
        ' The path is relative to the current directory. A missing file, or a size attribute that
        ' is absent or not an integer, throws during Load.
        Dim doc As XElement = XElement.Load(".\updater\workfile.xml")
        For Each xEle As XElement In doc.Descendants("file")
            Dim gf As New GameFile
            gf.Filename = xEle.@name
            gf.Size = Integer.Parse(xEle.@size)
            ' Every entry adds to the total size, but only the "download" action is carried out by
            ' the worker.
            gf.Action = xEle.@action
            _totalSize += gf.Size
            _jobList.Add(gf)
        Next
        totalProgressBar.Maximum = _totalSize
    End Sub

    Private Sub Worker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Worker.DoWork
        ' Loops through each file in the jobList and launches an appropriate task to complete that action
        For Each gf As GameFile In _jobList
            If gf.Action = "download" Then
                ' A count of "0" before the separator changes only the label and leaves the bar
                ' where it is.
                Worker.ReportProgress(0, "0" + Chr(254) + "Downloading " + gf.Filename)
                ' The path is checked before any file is opened, so an unsafe name ends the worker
                ' with e.Error and nothing is written.
                Dim targetPath As String = ResolveTargetPath(gf.Filename)
                Dim strm As Stream = _client.GetFile(gf.Filename)
                Dim fs As New FileStream(targetPath, FileMode.Create)
                Dim bw As New BinaryWriter(fs)

                'Downloads to file.  Cancel button will cause worker to exit early, leaving a partial file
                Dim b As Integer
                Do
                    If Worker.CancellationPending Then
                        Exit Sub
                    End If
                    b = strm.ReadByte
                    If b = -1 Then Exit Do
                    bw.Write(CType(b, Byte))
                Loop
                fs.Close()
                strm.Close()

                ' The bar moves by the whole file size once the copy is done, e.g. a 2048-byte
                ' file adds 2048.
                Worker.ReportProgress(0, gf.Size.ToString + Chr(254) + "Downloading " + gf.Filename)
            End If

            If Worker.CancellationPending Then
                Exit For
            End If
        Next
    End Sub

    Private Function ResolveTargetPath(ByVal filename As String) As String
        Dim baseDir As String = Path.GetFullPath(".")
        ' The trailing separator stops a sibling folder from passing the check, e.g. base
        ' "C:\game" must not accept "C:\game2\x".
        Dim basePrefix As String = baseDir.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim target As String = Path.GetFullPath(Path.Combine(baseDir, filename))
        If Not target.StartsWith(basePrefix, StringComparison.OrdinalIgnoreCase) Then
            Throw New InvalidDataException("File name lies outside the game folder: " & filename)
        End If
        Return target
    End Function

    Private Sub Worker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles Worker.ProgressChanged
        ' Every message from DoWork holds exactly one separator, so info(1) is always present.
        Dim info() As String = e.UserState.ToString.Split(Chr(254))
        Dim num As Integer
        If Integer.TryParse(info(0), num) Then
            totalProgressBar.Value += num
        End If
        actionLabel.Text = info(1)
    End Sub

    Private Sub Worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Worker.RunWorkerCompleted
        ' End stops the whole process immediately, without running the rest of this handler.
        If cancelled = True Then End
        ' A download that threw is reported, and the client is not started on an incomplete update.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Update Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
        exitButton.Text = "Finish"
    End Sub

    Private Sub exitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitButton.Click
        ' The button text serves as the state: it reads Finish only after a completion with no
        ' cancellation and no error.
        If exitButton.Text.ToLower = "finish" Then
            'Shell basic client exe and exit
            Shell("""" & Path.GetFullPath("TyranntOnlineFClient.exe") & """", AppWinStyle.NormalFocus)
            End
        Else
            ' CancelAsync only raises a flag, which the worker checks before each byte and after
            ' each file.
            Worker.CancelAsync()
            cancelled = True
        End If
    End Sub
End Class
