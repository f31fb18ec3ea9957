''' <summary>
''' Keeps a typed list of GameFile records on top of CollectionBase: Add stores a GameFile in the
''' inner list and Item casts the entry at an index back to GameFile. GameFile itself only holds a
''' file's ID, name, action, size and hash, and no code here interprets those values.
''' </summary>
Public Class GameFileCollection
  Inherits CollectionBase

  Public Sub Add(ByVal _file As GameFile)
    List.Add(_file)
  End Sub

  Public Overridable ReadOnly Property Item(ByVal index As Integer) As GameFile
    Get
      ' An index outside 0 to Count-1 makes the inner list throw rather than return Nothing.
      Return CType(List(index), GameFile)
    End Get
  End Property
End Class

Public Class GameFile
  Private _filename As String
  Private _action As String
  Private _size As Long
  Private _hash As String
  Private _id As Integer

  Public Property ID() As Integer
    Get
      Return _id
    End Get
    Set(ByVal value As Integer)
      _id = value
    End Set
  End Property
  Public Property Filename() As String
    Get
      Return _filename
    End Get
    Set(ByVal value As String)
      _filename = value
    End Set
  End Property

  Public Property Action() As String
    Get
      Return _action
    End Get
    Set(ByVal value As String)
      _action = value
    End Set
  End Property

  Public Property Size() As Long
    Get
      Return _size
    End Get
    Set(ByVal value As Long)
      _size = value
    End Set
  End Property

  Public Property HashCode() As String
    Get
      Return _hash
    End Get
    Set(ByVal value As String)
      _hash = value
    End Set
  End Property



End Class
