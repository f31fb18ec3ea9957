''' <summary>
''' Lets the user edit a diceRoll through three numeric controls and shows its range. Setting Dice
''' pushes its values into the controls through UpdateDisplay. Each control's ValueChanged handler
''' writes back to the same object only when the value differs, then refreshes. The inequality
''' checks stop the refresh from feeding back: a control set by UpdateDisplay fires its handler,
''' finds the values equal, and returns.
''' </summary>
Public Class dlgDiceForumla

    Private _dice As New diceRoll

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property Dice() As diceRoll
        Get
            Return _dice
        End Get
        Set(ByVal value As diceRoll)
            _dice = value
            ' The controls and label are refreshed at once, so the dialog never shows an old
            ' diceRoll.
            UpdateDisplay()
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        ' The caller of ShowDialog sees OK and can then read Dice, which already holds every edit.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub numDice_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numDice.ValueChanged
        ' The control's Value is a Decimal and is converted on assignment to NumberOfDice.
        If _dice.NumberOfDice <> numDice.Value Then
            _dice.NumberOfDice = numDice.Value
            UpdateDisplay()
        End If
    End Sub

    Private Sub numSides_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSides.ValueChanged
        If _dice.NumberOfSidesPerDice <> numSides.Value Then
            _dice.NumberOfSidesPerDice = numSides.Value
            UpdateDisplay()
        End If
    End Sub

    Private Sub numModifier_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numModifier.ValueChanged
        If _dice.Modifier <> numModifier.Value Then
            _dice.Modifier = numModifier.Value
            UpdateDisplay()
        End If
    End Sub

    Private Sub UpdateDisplay()
        numDice.Value = _dice.NumberOfDice
        numSides.Value = _dice.NumberOfSidesPerDice
        numModifier.Value = _dice.Modifier
        lblRange.Text = "Ranges " & _dice.Range
    End Sub
End Class
