' Describes one game item: its type, images, required skill, heal and damage dice, defence, key
' number and charges. ToXElement writes these as an <item> element and LoadXML reads the same
' layout back from a string, so the two must agree on element names and the lowercase id
' attribute. LoadXML shows problems in a message box and returns normally, so callers use IsValid
' afterwards to see whether the required fields are filled in.
Imports System.IO
Imports System.Xml
Imports System.Xml.Linq
Imports System.Windows.Forms

''' <summary>
''' Base Class for specific Items in game
''' </summary>
Public Class InventoryItem
  ' master item attributes
  ' -------------------------------------------------------------------------------------
  Private _id As Integer = -1
  Public Property ID() As Integer
    Get
      Return _id
    End Get
    Set(ByVal value As Integer)
      _id = value
    End Set
  End Property

  Private _name As String = ""
  Public Property Name() As String
    Get
      Return _name
    End Get
    Set(ByVal value As String)
      _name = value
    End Set
  End Property

  Private _desc As String = ""
  Public Property Description() As String
    Get
      Return _desc
    End Get
    Set(ByVal value As String)
      _desc = value
    End Set
  End Property

  ''' <summary>
  ''' -1 means no item type has been chosen, and IsValid rejects it.
  ''' </summary>
  Private _itemTypeID As Integer = -1
  Public Property ItemTypeID() As Integer
    Get
      Return _itemTypeID
    End Get
    Set(ByVal value As Integer)
      _itemTypeID = value
    End Set
  End Property

  Private _iconImage As String = ""
  Public Property IconImageName() As String
    Get
      Return _iconImage
    End Get
    Set(ByVal value As String)
      _iconImage = value
    End Set
  End Property

  Private _descImage As String = ""
  Public Property DescriptiveImageName() As String
    Get
      Return _descImage
    End Get
    Set(ByVal value As String)
      _descImage = value
    End Set
  End Property

  ''' <summary>
  ''' -1 means no required skill has been set, and IsValid rejects it.
  ''' </summary>
  Private _reqSkillID As Integer = -1
  Public Property RequiredSkillID() As Integer
    Get
      Return _reqSkillID
    End Get
    Set(ByVal value As Integer)
      _reqSkillID = value
    End Set
  End Property

  ''' <summary>
  ''' Created up front so LoadXML can fill it in place through FromString, which means a reference
  ''' taken earlier from HealDice sees the loaded values. If it is replaced with Nothing, LoadXML
  ''' throws and its Catch reports the error.
  ''' </summary>
  Private _healDice As New diceRoll
  Public Property HealDice() As diceRoll
    Get
      Return _healDice
    End Get
    Set(ByVal value As diceRoll)
      _healDice = value
    End Set
  End Property

  Private _damageDice As New diceRoll
  Public Property DamageDice() As diceRoll
    Get
      Return _damageDice
    End Get
    Set(ByVal value As diceRoll)
      _damageDice = value
    End Set
  End Property

  ''' <summary>
  ''' Defence, key, charge item and charge count default to 0, and IsValid does not check them.
  ''' </summary>
  Private _defenceValue As Integer
  Public Property DefenceValue() As Integer
    Get
      Return _defenceValue
    End Get
    Set(ByVal value As Integer)
      _defenceValue = value
    End Set
  End Property

  Private _keyNum As Integer
  Public Property KeyNumber() As Integer
    Get
      Return _keyNum
    End Get
    Set(ByVal value As Integer)
      _keyNum = value
    End Set
  End Property

  Private _chargeItemID As Integer
  Public Property ChargesItemID() As Integer
    Get
      Return _chargeItemID
    End Get
    Set(ByVal value As Integer)
      _chargeItemID = value
    End Set
  End Property

  Private _numCharges As Integer
  Public Property NumberOfCharges() As Integer
    Get
      Return _numCharges
    End Get
    Set(ByVal value As Integer)
      _numCharges = value
    End Set
  End Property


  ' -------------------------------------------------------------------------------------
  ' Function that will generate and return an XElement that is a child XML element
  ' -------------------------------------------------------------------------------------
  Public Function ToXElement() As XElement

    ' Dice are written in diceRoll's text form. For example, 2 dice of 6 sides with modifier 1
    ' becomes "2d6+1", and a roll with no dice becomes only its modifier, such as "0".
    ToXElement = <item id=<%= _id %>>
      <name><%= _name %></name>
      <desc><%= _desc %></desc>
      <type><%= _itemTypeID.ToString %></type>
      <iconImage><%= _iconImage %></iconImage>
      <descImage><%= _descImage %></descImage>
      <skill><%= _reqSkillID %></skill>
      <healDice><%= _healDice.ToString %></healDice>
      <damageDice><%= _damageDice.ToString %></damageDice>
      <defence><%= _defenceValue.ToString %></defence>
      <key><%= _keyNum.ToString %></key>
      <chargeItem><%= _chargeItemID.ToString %></chargeItem>
      <charges><%= _numCharges.ToString %></charges>
    </item>

  End Function

  ''' <summary>
  ''' Fields are overwritten in order as they are read, so after a failure the earlier fields hold
  ''' new values and the later ones keep their old values.
  ''' </summary>
  Public Sub LoadXML(ByVal itemXMLString As String)
    Dim xItem As XElement

    Dim sReader As New System.IO.StringReader(itemXMLString)
    Try
      xItem = XElement.Load(sReader)
    Catch ex As Exception
      Failed(itemXMLString, ex.ToString)
      Exit Sub
    End Try

    Try


      ' XML names are case sensitive, so only the lowercase id written by ToXElement matches. A
      ' missing attribute makes Parse throw, and the outer Catch reports it.
      _id = Integer.Parse(xItem.@id)
      _name = xItem.<name>.Value
      _desc = xItem.<desc>.Value
      ' A missing element yields Nothing, which TryParse rejects, so every numeric element must be
      ' present.
      If Not Integer.TryParse(xItem.<type>.Value, _itemTypeID) Then
        Failed(itemXMLString, "ItemTypeID invalid integer")
        Exit Sub
      End If
      _iconImage = xItem.<iconImage>.Value
      _descImage = xItem.<descImage>.Value
      If Not Integer.TryParse(xItem.<skill>.Value, _reqSkillID) Then
        Failed(itemXMLString, "RequredSkillID invalid integer")
        Exit Sub
      End If
      ' For example, "2d6+1" sets 2 dice, 6 sides and modifier +1. Text with no "d" is taken as a
      ' plain modifier with zero dice.
      _healDice.FromString = xItem.<healDice>.Value
      _damageDice.FromString = xItem.<damageDice>.Value
      If Not Integer.TryParse(xItem.<defence>.Value, _defenceValue) Then
        Failed(itemXMLString, "DefenceValue invalid integer")
        Exit Sub
      End If
      If Not Integer.TryParse(xItem.<key>.Value, _keyNum) Then
        Failed(itemXMLString, "KeyNumber invalid integer")
        Exit Sub
      End If
      If Not Integer.TryParse(xItem.<chargeItem>.Value, _chargeItemID) Then
        Failed(itemXMLString, "ChargesItemID invalid integer")
        Exit Sub
      End If
      If Not Integer.TryParse(xItem.<charges>.Value, _numCharges) Then
        Failed(itemXMLString, "NumberOfCharges invalid integer")
        Exit Sub
      End If
    Catch ex As Exception
      Failed(itemXMLString, ex.ToString)
    End Try
  End Sub

  Private Sub Failed(ByVal xmlString As String, ByVal ex As String)
    MessageBox.Show(xmlString & vbCrLf & vbCrLf & ex, "Failed to LoadXML", MessageBoxButtons.OK, MessageBoxIcon.Error)
  End Sub

  ''' <summary>
  ''' Empty strings and the -1 markers fail here; dice, defence, key and charge fields are not
  ''' checked.
  ''' </summary>
  Public Function IsValid() As Boolean

    If _name = "" Then Return False
    If _desc = "" Then Return False
    If _itemTypeID = -1 Then Return False
    If _iconImage = "" Then Return False
    If _descImage = "" Then Return False
    If _reqSkillID = -1 Then Return False

    Return True

  End Function


End Class
