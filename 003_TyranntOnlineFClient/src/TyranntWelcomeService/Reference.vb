' Defines the client-side types for a WCF welcome service: one data contract and a set of
' completion-argument classes for asynchronous calls. IdentificationType carries a message, an
' integer result code, a server version string and an update-required flag. It raises
' PropertyChanged only when a setter actually changes a value, and it keeps unrecognised incoming
' members in ExtensionData so they survive a round trip. Each CompletedEventArgs class holds the
' object array given to its constructor, along with any error, the cancellation flag and the
' caller's state. Its Result property checks for failure before unpacking the first element.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace TyranntWelcomeService

    ''' <summary>
    ''' The contract Name and Namespace are what the DataContractSerializer matches against incoming
    ''' XML. If either differs from the service's values, the members are not filled when a reply is
    ''' deserialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/TyranntOnline", Name:="IdentificationType"), _
     System.SerializableAttribute()> _
    Public Class IdentificationType
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' This field is left out of formatter serialization, which SerializableAttribute enables.
        ''' The data contract serializer reaches it through IExtensibleDataObject instead.
        ''' </summary>
        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still deserialize. The field
        ''' then keeps its default value, here Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private MessageField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ResultCodeField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ServerVersionField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private UpdateRequiredField As Boolean

        <Global.System.ComponentModel.BrowsableAttribute(False)> _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set(ByVal value As String)
                ' The comparison is by reference, so a different string instance with the same
                ' text still counts as a change and raises the event. Assigning the same instance,
                ' or Nothing when the field is already Nothing, raises nothing.
                If Not Object.ReferenceEquals(Me.MessageField, value) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ResultCode() As Integer
            Get
                Return Me.ResultCodeField
            End Get
            Set(ByVal value As Integer)
                ' The comparison is by value. A new instance starts at 0, so setting ResultCode to
                ' 0 raises no event, while setting it to 3 raises one.
                If (Me.ResultCodeField.Equals(value) <> True) Then
                    Me.ResultCodeField = value
                    Me.RaisePropertyChanged("ResultCode")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ServerVersion() As String
            Get
                Return Me.ServerVersionField
            End Get
            Set(ByVal value As String)
                If Not Object.ReferenceEquals(Me.ServerVersionField, value) Then
                    Me.ServerVersionField = value
                    Me.RaisePropertyChanged("ServerVersion")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property UpdateRequired() As Boolean
            Get
                Return Me.UpdateRequiredField
            End Get
            Set(ByVal value As Boolean)
                ' The field starts as False, so the first assignment of False is silent and only
                ' True triggers a notification.
                If (Me.UpdateRequiredField.Equals(value) <> True) Then
                    Me.UpdateRequiredField = value
                    Me.RaisePropertyChanged("UpdateRequired")
                End If
            End Set
        End Property

        ''' <summary>
        ''' VB's RaiseEvent does nothing when no handler is attached, so the setters work without
        ''' any subscribers.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' The setters call this only after storing the new value, so a handler that reads the
        ''' property sees the updated value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace

Namespace TyranntWelcomeService
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class HelloCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' This holds the same array reference the constructor received. Only element 0 is ever
        ''' read.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As IdentificationType
            Get
                ' When the call failed, this throws a TargetInvocationException that wraps Error.
                ' When it was cancelled, it throws an InvalidOperationException. Reading Result is
                ' therefore only valid after a successful completion.
                Me.RaiseExceptionIfNecessary()
                ' A Nothing array throws a NullReferenceException and an empty array throws an
                ' IndexOutOfRangeException. An element of another type fails the cast with an
                ' InvalidCastException.
                Return CType(Me.results(0), IdentificationType)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The exception, cancellation flag and user state pass unchanged to
        ''' AsyncCompletedEventArgs, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.IO.Stream
            Get
                Me.RaiseExceptionIfNecessary()
                ' Every read returns the same stream object. If one consumer reads it to the end,
                ' later readers start at that position.
                Return CType(Me.results(0), System.IO.Stream)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetFilesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Under Option Strict Off, CType to String converts rather than only casting. An
                ' Integer 5 in results(0) comes back as "5", and Nothing comes back as Nothing.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class PutFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The arguments follow the same order as in the sibling classes: results first, then the
        ''' exception, the cancellation flag and the user state.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' A string result goes through the same conversion as in
                ' GetFilesCompletedEventArgs.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class PreloadFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' The error and cancellation check runs on every read, not once, so each access to
                ' Result rethrows for a failed call.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class DeleteFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' The result is returned as a string without further checks, so Nothing reaches
                ' the caller if the service returned no value.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

End Namespace
