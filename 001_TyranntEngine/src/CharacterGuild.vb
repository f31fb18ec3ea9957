Imports System.IO

Public Class CharacterGuild
    Private _id As Integer = -1
    ''' <summary>
    ''' Name and description start as Nothing. CheckValidData treats that as empty, and ToXElement
    ''' writes them as empty elements.
    ''' </summary>
    Private _name As String
    Private _desc As String
    Private _initialClass As Integer = -1
    ''' <summary>
    ''' Gets or sets the id of this given CharacterGuild.
    ''' </summary>
    Public Property ID() As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the name of this CharacterGuild.
    ''' </summary>
    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the textual description of this CharacterGuild.
    ''' </summary>
    Public Property Description() As String
        Get
            Return _desc
        End Get
        Set(ByVal value As String)
            _desc = value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the initial class of this CharacterGuild.
    ''' </summary>
    Public Property InitialClassID() As Integer
        Get
            Return _initialClass
        End Get
        Set(ByVal value As Integer)
            _initialClass = value
        End Set
    End Property
    ''' <summary>
    ''' Encodes this CharacterGuild in XML.
    ''' </summary>
    Public Function ToXElement() As XElement
        ' On failure this shows a message box and returns Nothing, so callers must check the
        ' result.
        Try
            Dim guildXElement As New XElement("guild")
            guildXElement.Add(New XAttribute("id", _id))
            guildXElement.Add(New XAttribute("initialClass", _initialClass))
            guildXElement.Add(New XElement("name", _name))
            guildXElement.Add(New XElement("desc", _desc))
            Return guildXElement
        Catch ex As Exception
            Failed(ex.ToString)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Loads this CharacterGuild from an XML string
    ''' </summary>
    Public Sub LoadXML(ByVal guildXML As String)
        ' Nothing is reset before parsing. A failed load keeps the previous values, except for
        ' fields already assigned before the error.
        Dim reader As New StringReader(guildXML)
        Dim e As XElement
        Try
            e = XElement.Load(reader)
        Catch ex As Exception
            Failed(guildXML, ex.ToString)
            Exit Sub
        End Try
        Try
            _id = Integer.Parse(e.@id)
            ' A missing initialClass attribute throws here, before name and desc are read, so they
            ' keep their old values.
            _initialClass = Integer.Parse(e.@initialClass)
            _name = e.<name>.Value
            _desc = e.<desc>.Value
        Catch ex As Exception
            Failed(guildXML, ex.ToString)
        End Try
    End Sub
    Private Sub Failed(ByVal xmlString As String, ByVal ex As String)
        MessageBox.Show(xmlString & vbNewLine & vbNewLine & ex, "Failed to LoadXML in CharacterGuild", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    Private Sub Failed(ByVal ex As String)
        MessageBox.Show(ex, "Failed in CharacterGuild", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    ''' <summary>
    ''' Checks to ensure that this character guild has minimum required properties.
    ''' </summary>
    Public ReadOnly Property IsValid() As Boolean
        Get
            Return CheckValidData()
        End Get
    End Property
    Private Function CheckValidData() As Boolean
        If _name = "" Or _desc = "" Then
            Return False
        ElseIf _initialClass = -1 Then
            Return False
        End If
        Return True
    End Function
End Class
