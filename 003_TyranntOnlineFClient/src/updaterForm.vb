' Downloads every queued game file whose action is "download" on a background worker, writing it
' into the program folder while a progress bar tracks total bytes. The constructor sums the job
' sizes to set the bar's maximum, Load starts the worker, and DoWork sends progress messages of
' the form "bytes Chr(254) label" that ProgressChanged splits on the UI thread. Exit requests
' cancellation, and completion ends the process on cancel or error, otherwise closes the form.
Imports System.ComponentModel
Imports System.IO.StreamReader
Imports System.IO
Imports TyranntEngine

Public Class updaterForm
    'Class Vars
    Dim _jobList As GameFileCollection
    Dim _totalSize As Long = 0
    Private WithEvents _client As New TyranntWelcomeService.WelcomeClient
    Private WithEvents Worker As New BackgroundWorker
    Dim cancelled As Boolean = False

    Public Sub New(ByVal JobList As GameFileCollection)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _jobList = JobList

        For Each g As GameFile In _jobList
            _totalSize += g.Size
        Next
        ' A total above Integer.MaxValue bytes makes CInt throw an OverflowException here.
        Me.totalProgressBar.Maximum = CInt(_totalSize)

    End Sub

    Private Sub updaterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Worker.WorkerReportsProgress = True
        Worker.WorkerSupportsCancellation = True
        Worker.RunWorkerAsync()

    End Sub

    Private Sub Worker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Worker.DoWork
        For Each currentJob As GameFile In _jobList
            If currentJob.Action = "download" Then
                ' The first message carries 0 bytes, so only the label changes; the file's size is
                ' added once it finishes, so the bar moves per file.
                Worker.ReportProgress(0, "0" & Chr(254) & "Downloading " & currentJob.Filename)

                Dim targetPath As String = ResolveDownloadPath(currentJob.Filename)
                Dim downloadStream As Stream = _client.GetFile(currentJob.Filename)
                Dim fs As FileStream = New FileStream(targetPath, FileMode.Create)
                Dim writer As New BinaryWriter(fs)
                While True

                    ' Checked before every byte so a cancel stops even inside a long download.
                    If (Worker.CancellationPending = True) Then
                        Return
                    End If
                    Dim i As Integer = downloadStream.ReadByte
                    ' ReadByte returns -1 only at end of stream.
                    If i = -1 Then
                        Exit While
                    End If
                    writer.Write(CByte(i))

                End While
                fs.Close()
                downloadStream.Close()
                Worker.ReportProgress(0, currentJob.Size.ToString & Chr(254) & "Downloading " & currentJob.Filename)

            End If
            If (Worker.CancellationPending = True) Then
                Return
            End If
        Next
    End Sub

    Private Shared Function ResolveDownloadPath(ByVal fileName As String) As String
        Dim baseDir As String = Path.GetFullPath(".")
        Dim basePrefix As String = baseDir
        If Not basePrefix.EndsWith(Path.DirectorySeparatorChar.ToString) Then
            basePrefix &= Path.DirectorySeparatorChar
        End If
        Dim target As String = Path.GetFullPath(Path.Combine(baseDir, fileName))
        ' The trailing separator keeps a sibling folder such as "C:\Game2" from matching base
        ' "C:\Game"; a name like "..\x.dat" resolves outside and throws.
        If Not target.StartsWith(basePrefix, StringComparison.OrdinalIgnoreCase) Then
            Throw New IOException("File name is outside the program folder: " & fileName)
        End If
        Return target
    End Function

    Private Sub Worker_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles Worker.ProgressChanged

        Dim formattedString() As String = e.UserState.ToString.Split(Chr(254))
        Dim parsedNumber As Integer

        ' Only a numeric first part advances the bar; for example "1024" adds 1024.
        If (Integer.TryParse(formattedString(0), parsedNumber)) Then
            Me.totalProgressBar.Value += parsedNumber
        End If
        Me.actionLabel.Text = formattedString(1)

    End Sub

    Private Sub Worker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Worker.RunWorkerCompleted
        ' End stops the whole application rather than just this form.
        If cancelled Then
            End
        End If
        ' A download that threw is reported, and the client does not go on to an incomplete update.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Update Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
        Me.Close()
    End Sub

    Private Sub exitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitButton.Click
        ' CancelAsync only sets CancellationPending, which DoWork polls.
        Worker.CancelAsync()
        cancelled = True
    End Sub
End Class
