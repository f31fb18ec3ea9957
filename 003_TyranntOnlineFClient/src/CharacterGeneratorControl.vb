''' <summary>
''' Declares a class with an empty body, so it adds no members or behaviour of its own.
''' </summary>
Public Class CharacterGeneratorControl

End Class
