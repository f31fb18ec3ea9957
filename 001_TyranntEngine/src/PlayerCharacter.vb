Imports System.Xml
Imports System.Xml.Serialization
Imports System.Xml.Linq
Imports System.IO

Public Class PlayerCharacter
    ''' <summary>
    ''' Both ID fields start at -1 and the race, class and guild IDs do too, while the stats start
    ''' at 0 and _male starts False, so a new instance serialises with these values until it is set
    ''' or loaded.
    ''' </summary>
    Private _id As Integer = -1
    Private _userID As Integer = -1
    Private _name As String = ""
    Private _str As Integer = 0
    Private _dex As Integer = 0
    Private _int As Integer = 0
    Private _hp As Integer = 0
    Private _sp As Integer = 0
    Private _male As Boolean
    Private _raceID As Integer = -1
    Private _racePortraitName As String = ""
    Private _classID As Integer = -1
    Private _guildID As Integer = -1

    Public Property ID() As Integer
        Get
            Return Me._id
        End Get
        Set(ByVal value As Integer)
            Me._id = value
        End Set
    End Property

    Public Property UserID() As Integer
        Get
            Return Me._userID
        End Get
        Set(ByVal value As Integer)
            Me._userID = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me._name
        End Get
        Set(ByVal value As String)
            Me._name = value
        End Set
    End Property

    Public Property Strength() As Integer
        Get
            Return Me._str
        End Get
        Set(ByVal value As Integer)
            Me._str = value
        End Set
    End Property

    Public Property Dexterity() As Integer
        Get
            Return Me._dex
        End Get
        Set(ByVal value As Integer)
            Me._dex = value
        End Set
    End Property

    Public Property Intelligence() As Integer
        Get
            Return Me._int
        End Get
        Set(ByVal value As Integer)
            Me._int = value
        End Set
    End Property

    Public Property HitPoints() As Integer
        Get
            Return Me._hp
        End Get
        Set(ByVal value As Integer)
            Me._hp = value
        End Set
    End Property

    Public Property SpellPoints() As Integer
        Get
            Return Me._sp
        End Get
        Set(ByVal value As Integer)
            Me._sp = value
        End Set
    End Property

    Public Property IsMale() As Boolean
        Get
            Return Me._male
        End Get
        Set(ByVal value As Boolean)
            Me._male = value
        End Set
    End Property

    Public Property RaceID() As Integer
        Get
            Return Me._raceID
        End Get
        Set(ByVal value As Integer)
            Me._raceID = value
        End Set
    End Property

    Public Property RacePortraitName() As String
        Get
            Return Me._racePortraitName
        End Get
        Set(ByVal value As String)
            Me._racePortraitName = value
        End Set
    End Property

    Public Property ClassID() As Integer
        Get
            Return Me._classID
        End Get
        Set(ByVal value As Integer)
            Me._classID = value
        End Set
    End Property

    Public Property GuildID() As Integer
        Get
            Return Me._guildID
        End Get
        Set(ByVal value As Integer)
            Me._guildID = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the element that LoadXML reads back, using the same element and attribute names.
    ''' IsMale.ToString() writes "True" or "False", which Boolean.TryParse accepts, so a character
    ''' written here loads back without error. For example, Strength 12 becomes str="12" on the
    ''' stats element.
    ''' </summary>
    Public Function ToXElement() As XElement
        Dim xe As XElement = _
            <character id=<%= Me.ID.ToString()%> userID=<%= Me.UserID.ToString()%>>
                <name><%= Me.Name %></name>
                <stats str=<%= Me.Strength.ToString() %> dex=<%= Me.Dexterity.ToString() %> int=<%= Me.Intelligence.ToString() %>></stats>
                <status hp=<%= Me.HitPoints.ToString() %> sp=<%= Me.SpellPoints.ToString() %>></status>
                <race id=<%= Me.RaceID.ToString() %> male=<%= Me.IsMale.ToString() %> image=<%= Me.RacePortraitName %>></race>
                <guild id=<%= Me.GuildID %> class=<%= Me.ClassID %>></guild>
            </character>

        Return xe
    End Function

    ''' <summary>
    ''' Reads the fields one by one in a fixed order and stops at the first bad value. Fields read
    ''' before that point keep their new values. The failing field is set to the TryParse default of
    ''' 0 or False, and later fields keep their old values. No exception reaches the caller.
    ''' </summary>
    Public Sub LoadXML(ByVal characterXML As String)

        Dim xmlReader As New IO.StringReader(characterXML)

        Dim xe As XElement

        Try
            ' Malformed text makes XElement.Load throw. The full exception text is shown to the
            ' user and nothing is changed.
            xe = XElement.Load(xmlReader)
        Catch ex As Exception
            Failed(characterXML, ex.ToString())
            Return
        End Try

        ' A missing attribute gives Nothing, and TryParse returns False for Nothing, so an absent
        ' attribute fails the same way as a non-numeric one.
        If Not (Integer.TryParse(xe.@id, Me._id)) Then
            Failed(characterXML, "ID invalid integer")
            Return
        End If

        If Not Integer.TryParse(xe.@userID, Me._userID) Then
            Failed(characterXML, "UserID invalid integer")
            Return
        End If

        ' If there is no name element, Value on the empty sequence gives Nothing rather than an
        ' error, so the name is cleared without a message.
        Me._name = xe.<name>.Value
        If Not Integer.TryParse(xe.<stats>.@str, Me._str) Then
            Failed(characterXML, "Str invalid integer")
            Return
        End If

        If Not Integer.TryParse(xe.<stats>.@dex, Me._dex) Then
            Failed(characterXML, "Dex invalid integer")
            Return
        End If

        If Not Integer.TryParse(xe.<stats>.@int, Me._int) Then
            Failed(characterXML, "Int invalid integer")
            Return
        End If

        If Not Integer.TryParse(xe.<status>.@hp, Me._hp) Then
            Failed(characterXML, "Hp invalid integer")
            Return
        End If

        If Not Integer.TryParse(xe.<status>.@sp, Me._sp) Then
            Failed(characterXML, "Sp invalid integer")
            Return
        End If

        If Not Integer.TryParse(xe.<race>.@id, Me._raceID) Then
            Failed(characterXML, "RaceID invalid integer")
            Return
        End If

        ' Only text that parses as a Boolean, such as "True" or "false", is accepted here; "1" or
        ' "yes" fails.
        If Not Boolean.TryParse(xe.<race>.@male, Me._male) Then
            Failed(characterXML, "Male invalid boolean")
            Return
        End If

        ' The image name is taken as it stands with no check, and a missing attribute leaves
        ' Nothing.
        Me._racePortraitName = xe.<race>.@image

        If Not Integer.TryParse(xe.<guild>.@id, Me._guildID) Then
            Failed(characterXML, "GuildID invalid integer")
            Return
        End If

        If Not Integer.TryParse(xe.<guild>.@class, Me._classID) Then
            Failed(characterXML, "ClassID invalid integer")
            Return
        End If

    End Sub

    ''' <summary>
    ''' Reports a load problem only through a modal message box that shows the raw XML and the
    ''' reason. The caller gets no return value or exception to test.
    ''' </summary>
    Private Sub Failed(ByVal xmlString As String, ByVal ex As String)
        MessageBox.Show(xmlString & vbCrLf & vbCrLf & ex, "Failed to LoadXML", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

End Class
