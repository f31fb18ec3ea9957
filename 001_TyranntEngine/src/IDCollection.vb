''' <summary>
''' Keeps integer IDs with no duplicates: Add skips an ID already present and Remove ignores one
''' that is absent.
''' </summary>
Public Class IDCollection
  Inherits CollectionBase

  Public Sub Add(ByVal _id As Integer)
    If Not Me.List.Contains(_id) Then
      Me.List.Add(_id)
    End If
  End Sub

  Public Sub Remove(ByVal _id As Integer)
    If Me.List.Contains(_id) Then
      Me.List.Remove(_id)
    End If
  End Sub

  Public Overridable ReadOnly Property Item(ByVal index As Integer) As Integer
    Get
      Return CType(Me.List(index), Integer)
    End Get
  End Property
End Class
