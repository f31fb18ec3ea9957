Imports System.Diagnostics

''' <summary>
''' Runs the game's programs as a user does, in their own process on the display, and works their
''' windows with xdotool.
''' </summary>
Public Module Desktop
    Public Function Start(ByVal folder As String, ByVal program As String) As Process
        Return Process.Start(New ProcessStartInfo("mono", program) With {.WorkingDirectory = folder, .UseShellExecute = False})
    End Function

    Public Function Xdotool(ByVal arguments As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim output As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output.Trim()
    End Function

    ''' <summary>
    ''' The id of the first window titled title, or "" when none shows within the time limit.
    ''' </summary>
    Public Function WaitWindow(ByVal title As String) As String
        Dim started As DateTime = Now
        Do
            Dim ids As String = Xdotool("search --onlyvisible --name """ & title & """")
            If ids <> "" Then Return ids.Split(ControlChars.Lf)(0)
            Threading.Thread.Sleep(300)
        Loop While Now - started < TimeSpan.FromSeconds(Ui.Seconds)
        Return ""
    End Function

    ''' <summary>
    ''' Types into the window: each text is typed, and Tab or Return between them are keys.
    ''' </summary>
    Public Sub Type(ByVal window As String, ByVal ParamArray texts() As String)
        Xdotool("windowfocus --sync " & window)
        For Each t In texts
            If t = "Tab" Or t = "Return" Then Xdotool("key " & t) Else Xdotool("type --delay 20 """ & t & """")
        Next
    End Sub

    Public Sub [Stop](ByVal p As Process)
        Try
            If Not p.HasExited Then p.Kill()
        Catch ex As InvalidOperationException
        End Try
    End Sub
End Module
