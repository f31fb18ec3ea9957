Imports System.Threading
Imports TyranntOnlineFClient.TyranntOnlineUserService
Imports TyranntOnlineFClient.TyranntOnlineCharacterService

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would, on the test's thread: a WinForms timer tries the
''' current step on every tick, inside the forms' own modal loops, until it returns True.
''' </summary>
Public Module Ui
    Public Const Seconds As Integer = 40

    ''' <summary>
    ''' Runs show, which shows a form modally, and returns how many steps were done. Past the time
    ''' limit every open form is closed.
    ''' </summary>
    Public Function Run(ByVal show As Action, ByVal ParamArray steps() As Func(Of Boolean)) As Integer
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Dim done As Integer = 0
        Dim failure As Exception = Nothing
        Dim started As DateTime = Now
        Dim ticker As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler ticker.Tick,
            Sub()
                Try
                    If done < steps.Length AndAlso steps(done)() Then done += 1
                Catch ex As Exception
                    failure = ex
                End Try
                If failure IsNot Nothing Or Now - started > TimeSpan.FromSeconds(Seconds) Then
                    ticker.Stop()
                    For Each f In Application.OpenForms.Cast(Of Form).ToList
                        f.Close()
                    Next
                End If
            End Sub
        ticker.Start()
        show()
        ticker.Stop()
        ticker.Dispose()
        ' Mono's blocking WCF calls wait on the thread's context (one that a new form installs, too),
        ' so the test's own calls go without it.
        SynchronizationContext.SetSynchronizationContext(Nothing)
        If failure IsNot Nothing Then Throw New Exception("step " & (done + 1) & " failed", failure)
        Return done
    End Function

    ''' <summary>
    ''' Clicks after the current tick, so that a dialog the click opens runs its own loop.
    ''' </summary>
    Public Function Click(ByVal control As Object) As Boolean
        SynchronizationContext.Current.Post(Sub(s) control.GetType.GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty}), Nothing)
        Return True
    End Function

    ''' <summary>
    ''' Clicks now, for a click that opens no dialog.
    ''' </summary>
    Public Function Press(ByVal control As Object) As Boolean
        control.GetType.GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
        Return True
    End Function

    ''' <summary>
    ''' Clicks the button of the open message box titled title.
    ''' </summary>
    Public Function Answer(ByVal title As String, ByVal button As String) As Boolean
        Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = title)
        If box Is Nothing Then Return False
        Return Click(box.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = button))
    End Function

    ''' <summary>
    ''' The first row of list whose column shows text, or Nothing.
    ''' </summary>
    Public Function Row(ByVal list As ListView, ByVal column As Integer, ByVal text As String) As ListViewItem
        Return list.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.SubItems.Count > column AndAlso i.SubItems(column).Text = text)
    End Function

    ''' <summary>
    ''' Selects the row and returns True; False while there is none or its list is disabled.
    ''' </summary>
    Public Function [Select](ByVal row As ListViewItem) As Boolean
        If row Is Nothing OrElse Not row.ListView.Enabled Then Return False
        row.ListView.SelectedItems.Clear()
        row.Selected = True
        Return True
    End Function

    ''' <summary>
    ''' Asks the server on another thread: a blocking call on the forms' thread waits forever here.
    ''' </summary>
    Public Function Ask(Of T)(ByVal question As Func(Of T)) As T
        Return Threading.Tasks.Task.Run(question).Result
    End Function

    Public Function Close(ByVal form As Form) As Boolean
        form.Close()
        Return True
    End Function

    Public Function Find(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>
    ''' Runs action, closes the first dialog it shows and returns that dialog's title.
    ''' </summary>
    Public Function DismissDialog(ByVal action As Action) As String
        Dim title As String = Nothing
        Run(action, Function()
                        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault
                        If f Is Nothing Then Return False
                        title = f.Text
                        f.Close()
                        Return True
                    End Function)
        Return title
    End Function

    ''' <summary>
    ''' Gives every service proxy of form a new one: to the server when serverUp, else to a port where
    ''' nothing listens, as when the server is down. The form's handlers follow the new proxies.
    ''' </summary>
    Public Sub Connect(ByVal form As Object, ByVal serverUp As Boolean)
        For Each p In form.GetType.GetProperties(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If GetType(ServiceModel.ICommunicationObject).IsAssignableFrom(p.PropertyType) Then
                p.SetValue(form, If(serverUp, Activator.CreateInstance(p.PropertyType),
                    Activator.CreateInstance(p.PropertyType, New ServiceModel.BasicHttpBinding, New ServiceModel.EndpointAddress("http://127.0.0.1:8739/down"))))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Answers OK to each open message box titled one of titles, and is True once all are answered.
    ''' </summary>
    Public Function AnswerAll(ByVal titles As List(Of String)) As Boolean
        titles.RemoveAll(Function(t) Answer(t, "OK"))
        Return titles.Count = 0
    End Function

    Public Function Unique(ByVal prefix As String) As String
        Return prefix & Guid.NewGuid.ToString("N").Substring(0, 8)
    End Function
End Module

''' <summary>
''' Accounts and data made through the server stand-in with the client's own proxies.
''' </summary>
Public Module Server
    Public Function AdminToken() As String
        Return Login("admin", "admin").TokenString
    End Function

    Public Function Login(ByVal username As String, ByVal password As String) As TokenType
        Using client As New TyranntUserServiceClient
            Return client.Login(New LoginType With {.Username = username, .Password = tools.EncryptPassword(password)})
        End Using
    End Function

    Public Function Register(ByVal username As String) As TokenType
        Using client As New TyranntUserServiceClient
            Return client.Register(New RegisterType With {.Username = username, .UserAlias = username, .Password = tools.EncryptPassword("secret"), .Email = username & "@test.org"})
        End Using
    End Function

    Public Function Characters() As TyranntCharacterServiceClient
        Return New TyranntCharacterServiceClient
    End Function

    ''' <summary>
    ''' The id of the element of list (a Get...s reply) whose name is name, or -1.
    ''' </summary>
    Public Function IdOf(ByVal list As String, ByVal name As String) As Integer
        Dim found = XElement.Parse(list).Elements.FirstOrDefault(Function(x) x.<name>.Value = name)
        If found Is Nothing Then Return -1
        Return CInt(If(found.@id, found.@ID))
    End Function
End Module
