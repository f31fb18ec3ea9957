Imports System.Threading

''' <summary>
''' Base of the three service proxies. Their XxxAsync methods go through this InvokeAsync, which
''' sends the calls of one proxy one after another, and raises each XxxCompleted on the thread
''' (synchronization context) that made the call, as on .NET; Mono's ClientBase does neither.
''' </summary>
Public Class QueuedClientBase(Of TChannel As Class)
    Inherits System.ServiceModel.ClientBase(Of TChannel)

    ''' <summary>
    ''' Calls waiting to be sent, in the order they were made. _busy is true while one is in flight,
    ''' and both fields are read and written only under a lock on _pending.
    ''' </summary>
    Private _pending As New Queue(Of Action)
    Private _busy As Boolean = False

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub

    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub

    Protected Shadows Sub InvokeAsync(ByVal beginOperationDelegate As BeginOperationDelegate, ByVal inValues() As Object, ByVal endOperationDelegate As EndOperationDelegate, ByVal operationCompletedCallback As SendOrPostCallback, ByVal userState As Object)
        ' Captured here on the caller's thread, because the completion runs on another thread
        ' where Current differs.
        Dim context As SynchronizationContext = SynchronizationContext.Current
        Dim completed As SendOrPostCallback =
            Sub(state As Object)
                ' With no context, the callback runs directly on the thread that completed the
                ' call.
                If context Is Nothing Then
                    operationCompletedCallback(state)
                Else
                    context.Post(operationCompletedCallback, state)
                End If
                ' The next call is sent right after posting, without waiting for the posted
                ' handler to run.
                SendNext()
            End Sub
        SyncLock _pending
            _pending.Enqueue(Sub() MyBase.InvokeAsync(beginOperationDelegate, inValues, endOperationDelegate, completed, userState))
            ' Another call is in flight, so this one waits in the queue until SendNext reaches it.
            If _busy Then Return
            _busy = True
        End SyncLock
        ' Runs outside the lock, so the base InvokeAsync is never started while the lock is held.
        SendNext()
    End Sub

    Private Sub SendNext()
        Dim sendCall As Action
        SyncLock _pending
            If _pending.Count = 0 Then
                ' Clearing _busy under the same lock as the enqueue check means a new call either
                ' finds the queue busy and waits, or starts the next send itself.
                _busy = False
                Return
            End If
            sendCall = _pending.Dequeue()
        End SyncLock
        ' Called outside the lock, for the same reason as in InvokeAsync.
        sendCall()
    End Sub
End Class
