' Holds one character class definition: a name, a description, minimum strength, dexterity and
' intelligence, and collections of skill and item IDs. ToXElement writes these into a "class"
' element, and LoadXML reads the same layout back, so the two must agree on element and attribute
' names. LoadXML reports any failure in an error message box instead of throwing, which can leave
' the object partly loaded. Callers should therefore check IsValid afterwards to see whether the
' data is usable.
Imports System.IO

Public Class CharacterClass
    ''' <summary>
    ''' -1 marks an ID that has not been assigned or loaded yet.
    ''' </summary>
    Private _id As Integer = -1
    Private _name As String = ""
    Private _desc As String = ""
    Private _minStr As Integer = 0
    Private _minDex As Integer = 0
    Private _minInt As Integer = 0
    ''' <summary>
    ''' Skills and Items return these same collection objects rather than copies, so outside code
    ''' that adds to the returned collection changes this class.
    ''' </summary>
    Private _skillIDs As New IDCollection
    Private _itemIDs As New IDCollection
    ''' <summary>
    ''' Get or set the ID of this CharacterClass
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
    ''' The name of this character class (Warrior, Wizard, etc)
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
    ''' The textual description of this CharacterClass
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
    ''' The minimum strength to attain this class
    ''' </summary>
    Public Property MinimumStrength() As Integer
        Get
            Return _minStr
        End Get
        Set(ByVal value As Integer)
            _minStr = value
        End Set
    End Property
    ''' <summary>
    ''' The minimum dexterity to attain this class
    ''' </summary>
    Public Property MinimumDexterity() As Integer
        Get
            Return _minDex
        End Get
        Set(ByVal value As Integer)
            _minDex = value
        End Set
    End Property
    ''' <summary>
    ''' The minimum intelligence to attain this class
    ''' </summary>
    Public Property MinimumIntelligence() As Integer
        Get
            Return _minInt
        End Get
        Set(ByVal value As Integer)
            _minInt = value
        End Set
    End Property
    ''' <summary>
    ''' This class's skills
    ''' </summary>
    Public Property Skills() As IDCollection
        Get
            Return _skillIDs
        End Get
        Set(ByVal value As IDCollection)
            _skillIDs = value
        End Set
    End Property
    ''' <summary>
    ''' This class's item inventory
    ''' </summary>
    Public Property Items() As IDCollection
        Get
            Return _itemIDs
        End Get
        Set(ByVal value As IDCollection)
            _itemIDs = value
        End Set
    End Property
    ''' <summary>
    ''' Returns this CharacterClass as an XElement
    ''' </summary>
    Public Function ToXElement() As XElement
        Dim classXElement As New XElement("class")
        classXElement.Add(New XAttribute("id", _id.ToString))
        classXElement.Add(New XElement("name", _name))
        classXElement.Add(New XElement("desc", _desc))
        classXElement.Add(New XElement("minStr", _minStr.ToString))
        classXElement.Add(New XElement("minDex", _minDex.ToString))
        classXElement.Add(New XElement("minInt", _minInt.ToString))
        ' Each ID becomes its own child element; for example, skills 3 and 7 give two skillID
        ' elements holding "3" and "7" inside "skills". Cast(Of Object) lets the LINQ Select run
        ' over the collection.
        classXElement.Add(New XElement("skills", _skillIDs.Cast(Of Object)().Select(Function(skillID) New XElement("skillID", skillID.ToString))))
        classXElement.Add(New XElement("items", _itemIDs.Cast(Of Object)().Select(Function(itemID) New XElement("itemID", itemID.ToString))))
        Return classXElement
    End Function
    ''' <summary>
    ''' Loads this CharacterClass from an XML string
    ''' </summary>
    Public Sub LoadXML(ByVal classXML As String)
        Dim reader As New StringReader(classXML)
        ' Both ID lists are emptied before any parsing, so a reload never appends to old entries.
        ' If the XML then fails to load, the lists stay empty while the other fields keep their
        ' previous values.
        _skillIDs.Clear()
        _itemIDs.Clear()
        Dim e As XElement
        Try
            e = XElement.Load(reader)
        Catch ex As Exception
            Failed(classXML, ex.ToString)
            Exit Sub
        End Try
        Try
            ' A missing or non-numeric id attribute or number element makes Integer.Parse throw,
            ' which jumps to the catch. Fields assigned before that point keep their new values,
            ' and the rest keep their old ones.
            _id = Integer.Parse(e.@id)
            _name = e.<name>.Value
            _desc = e.<desc>.Value
            _minStr = Integer.Parse(e.<minStr>.Value)
            _minDex = Integer.Parse(e.<minDex>.Value)
            _minInt = Integer.Parse(e.<minInt>.Value)
            ' Descendants finds skillID elements at any depth under any skills element, and each
            ' one is added in document order.
            Dim skillIDs = e.Descendants("skills").Descendants("skillID")
            For Each skillID In skillIDs
                _skillIDs.Add(Integer.Parse(skillID.Value))
            Next
            Dim itemIDs = e.Descendants("items").Descendants("itemID")
            For Each itemID In itemIDs
                _itemIDs.Add(Integer.Parse(itemID.Value))
            Next
        Catch ex As Exception
            Failed(classXML, ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the raw XML and the exception text in a modal error box. Nothing is rethrown, so
    ''' callers learn of the failure only through IsValid.
    ''' </summary>
    Private Sub Failed(ByVal xmlString As String, ByVal ex As String)
        MessageBox.Show(xmlString & vbNewLine & vbNewLine & ex, "Failed to LoadXML", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    ''' <summary>
    ''' Checks to ensure that this character class has minimum required properties.
    ''' </summary>
    Public ReadOnly Property IsValid() As Boolean
        Get
            Return CheckValidData()
        End Get
    End Property
    ''' <summary>
    ''' A class is valid only with a non-empty name and description and at least one item and one
    ''' skill. For example, a named, described class with two skills but no items returns False.
    ''' </summary>
    Private Function CheckValidData() As Boolean
        If _name = "" Or _desc = "" Then
            Return False
        ElseIf _itemIDs.Count <= 0 Or _skillIDs.Count <= 0 Then
            Return False
        End If
        Return True
    End Function
End Class
