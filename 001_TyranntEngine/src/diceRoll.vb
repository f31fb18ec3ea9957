''' <summary>
''' Dice expression such as 2d6+3. Dice count and sides are kept either both zero or both positive,
''' with at least two sides.
''' </summary>
Public Class diceRoll
  ' Class member variables
  Private _numberDice As Integer = 0
  Private _numberSidesPerDice As Integer = 0
  Private _modifier As Integer = 0
  Private _modIsPositive As Boolean = True

  ' Access function to number of dice being rolled
  Public Property NumberOfDice() As Integer
    Get
      NumberOfDice = _numberDice
    End Get
    Set(ByVal value As Integer)
      If value < 0 Then
        value = 0
      End If
      ' The count is stored before the sides setter runs, so that setter's call back into this one
      ' sees the new count and stops instead of recursing.
      _numberDice = value
      If value > 0 Then
        If NumberOfSidesPerDice < 2 Then
          NumberOfSidesPerDice = 2
        End If
      Else
        If NumberOfSidesPerDice <> 0 Then
          NumberOfSidesPerDice = 0
        End If
      End If
    End Set
  End Property

  ' Access function to number of sides on each die
  Public Property NumberOfSidesPerDice() As Integer
    Get
      NumberOfSidesPerDice = _numberSidesPerDice
    End Get
    Set(ByVal value As Integer)
      If value < 0 Then
        value = 0
      End If
      If value = 1 Then
        value = 2
      End If
      ' Stored first for the same reason as in NumberOfDice. Setting 6 sides with no dice gives
      ' one die, and setting 0 sides clears the dice.
      _numberSidesPerDice = value
      If value > 0 Then
        If NumberOfDice < 1 Then
          NumberOfDice = 1
        End If
      End If
      If value = 0 Then
        If NumberOfDice <> 0 Then
          NumberOfDice = 0
        End If
      End If
    End Set
  End Property

  ' Access function to modifier for all dice rolls
  Public Property Modifier() As Integer
    Get
      Modifier = _modifier
    End Get
    Set(ByVal value As Integer)
      ' Zero counts as positive. The flag decides whether ToString adds "+".
      If value < 0 Then
        _modIsPositive = False
      Else
        _modIsPositive = True
      End If
      _modifier = value
    End Set
  End Property

  ' Store dice combination as string
  Public ReadOnly Property ToString() As String
    Get
      Dim valueString As String = ""

      ' The number of die and the number of sides which is the number of possible values on the face of the die
      If NumberOfDice <> 0 Then
        ' Str puts a leading space before non-negative numbers, hence Trim. Two dice, 6 sides and
        ' modifier 3 give "2d6+3", modifier -1 gives "2d6-1", and with no dice only the modifier
        ' is written, e.g. "3".
        valueString = Trim(Str(NumberOfDice)) & "d" & Trim(Str(NumberOfSidesPerDice))
        If Modifier <> 0 Then
          If _modIsPositive = True Then
            valueString = valueString & "+"
          End If
          valueString = valueString & Trim(Str(Modifier))
        End If
      Else
        valueString = valueString & Trim(Str(Modifier))
      End If
      Return valueString
    End Get
  End Property

  ' Set dice combination from string
  Public WriteOnly Property FromString() As String
    Set(ByVal Value As String)
      Dim tempString1 As String = ""
      Dim tempString2 As String = ""
      Dim tempString3 As String = ""

      ' The number of die and the number of sides which is the number of possible values on the face of the die
      If Value.Contains("d") Then
        tempString1 = Trim(tools.Field(Value, "d"c, 1))
        If IsNumeric(tempString1) Then
          NumberOfDice = CInt(Val(tempString1))
        End If
        tempString1 = Trim(tools.Field(Value, "d"c, 2))

        ' The modifier can be used to get a range of attack or defence values
        If tempString1.Contains("+") Then
          tempString2 = "+"
        End If
        ' If both signs appear, "-" wins.
        If tempString1.Contains("-") Then
          tempString2 = "-"
        End If
        ' With no sign there is no modifier, as ToString writes none for 0.
        If tempString2 = "" Then
          If IsNumeric(tempString1) Then
            NumberOfSidesPerDice = CInt(Val(tempString1))
          End If
          Modifier = 0
        Else
          tempString3 = Trim(tools.Field(tempString1, CChar(tempString2), 1))
          If IsNumeric(tempString3) Then
            NumberOfSidesPerDice = CInt(Val(tempString3))
          End If
          tempString3 = Trim(tools.Field(tempString1, CChar(tempString2), 2))
          If IsNumeric(tempString3) Then
            Modifier = CInt(Val(tempString2 & tempString3))
          End If
        End If
      Else
        ' Text without "d" clears the dice, and a non-numeric value also resets the modifier to 0.
        NumberOfDice = 0
        NumberOfSidesPerDice = 0
        If IsNumeric(Value) Then
          Modifier = CInt(Val(Value))
        Else
          Modifier = 0
        End If
      End If
    End Set
  End Property

  ' Returns the Range of Values possible for the dice setup
  Public ReadOnly Property Range() As String
    Get
      ' Each die gives at least 1, so 2d6+3 gives lowValue 5 and highValue 15. Str leaves a
      ' leading space before each number.
      Dim lowValue As Integer = NumberOfDice + Modifier
      Dim highValue As Integer = NumberOfDice * NumberOfSidesPerDice + Modifier
      Return "From " & Str(lowValue) & " to " & Str(highValue)
    End Get
  End Property

  ' Roll the dice and return a result
  Public Function Roll() As Integer
    Roll = 0
    For i As Integer = 1 To _numberDice
      ' Rnd is in [0,1), so each die gives 1 to sides. For example, 6 sides with Rnd 0.99 gives
      ' Int(6.94) = 6.
      Roll = Roll + CInt(Int(_numberSidesPerDice * Rnd() + 1))
    Next
    Roll = Roll + _modifier
  End Function


End Class
