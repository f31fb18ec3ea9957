''' <summary>
''' Base Class for specific Skills in game
''' </summary>
Public Class CharacterSkill
  ''' <summary>
  ''' -1 until an ID is assigned; IsValid ignores it.
  ''' </summary>
  Private _ID As Integer = -1
  Public Property ID() As Integer
    Get
      Return _ID
    End Get
    Set(ByVal value As Integer)
      _ID = value
    End Set
  End Property

  Private _name As String
  Public Property Name() As String
    Get
      Return _name
    End Get
    Set(ByVal value As String)
      _name = value
    End Set
  End Property

  Private _desc As String
  Public Property Description() As String
    Get
      Return _desc
    End Get
    Set(ByVal value As String)
      _desc = value
    End Set
  End Property

  ''' <summary>
  ''' Needs both name and description; a Nothing string counts as empty because VB's = compares it
  ''' equal to "".
  ''' </summary>
  Public Function IsValid() As Boolean

    If _name = "" Or _desc = "" Then
      Return False
    End If
    Return True

  End Function
End Class
