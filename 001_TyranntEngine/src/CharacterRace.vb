' Holds one playable race (name, description, three stat modifiers, three sex images and six male
' and six female portrait filenames) and moves it to and from XML. ToXElement writes a <race>
' element and LoadXML reads that same layout back from a string, so both must agree on element
' names, the ID attribute and six <pic> entries per sex. LoadXML reports problems only through a
' message box and returns normally, and IsValid then tells the caller whether every text field and
' all twelve portraits are filled in.
Imports System.IO
Imports System.Xml.Linq
Imports System.Windows.Forms

Public Class CharacterRace
  ''' <summary>
  ''' -1 marks a race with no ID assigned yet; IsValid does not look at it.
  ''' </summary>
  Private _Id As Integer = -1
  ' Race unique identification
  Public Property RaceID() As Integer
    Get
      Return _Id
    End Get
    Set(ByVal value As Integer)
      _Id = value
    End Set
  End Property

  ' Race Name 
  Private _name As String
  Public Property Name() As String
    Get
      Return _name
    End Get
    Set(ByVal value As String)
      _name = value
    End Set
  End Property

  ' Race Description
  Private _desc As String
  Public Property Description() As String
    Get
      Return _desc
    End Get
    Set(ByVal value As String)
      _desc = value
    End Set
  End Property

  ' Strength Modifier
  Private _strMod As Integer
  Public Property StrengthModifier() As Integer
    Get
      Return _strMod
    End Get
    Set(ByVal value As Integer)
      _strMod = value
    End Set
  End Property

  ' Dexterity Modifier
  Private _dexMod As Integer
  Public Property DexterityModifier() As Integer
    Get
      Return _dexMod
    End Get
    Set(ByVal value As Integer)
      _dexMod = value
    End Set
  End Property

  ' Intelligence Modifier
  Private _intMod As Integer
  Public Property IntelligenceModifier() As Integer
    Get
      Return _intMod
    End Get
    Set(ByVal value As Integer)
      _intMod = value
    End Set
  End Property

  Private _unknowSexImage As String
  ' Unknown Sex Pic filename
  Public Property UnknownSexImage() As String
    Get
      Return _unknowSexImage
    End Get
    Set(ByVal value As String)
      _unknowSexImage = value
    End Set
  End Property

  Private _maleImage As String
  ' Male Sex Pic filename
  Public Property MaleImage() As String
    Get
      Return _maleImage
    End Get
    Set(ByVal value As String)
      _maleImage = value
    End Set
  End Property

  Private _femaleImage As String
  ' Female Sex Pic filename
  Public Property FemaleImage() As String
    Get
      Return _femaleImage
    End Get
    Set(ByVal value As String)
      _femaleImage = value
    End Set
  End Property


  ''' <summary>
  ''' VB array bounds are upper limits, so (5) gives six slots, indexes 0 to 5, matching the six
  ''' &lt;pic&gt; elements LoadXML requires.
  ''' </summary>
  Private _malePortrait(5) As String
  ' The six male portraits
  Default Public Property MalePortrait(ByVal num As Integer) As String
    Get
      If num >= 0 And num <= 5 Then
        Return _malePortrait(num)
      Else
        Return ""
      End If
    End Get
    Set(ByVal value As String)
      If num >= 0 And num <= 5 Then
        _malePortrait(num) = value
      End If
    End Set
  End Property

  Private _femalePortrait(5) As String
  ' The six female portraits
  Public Property FemalePortrait(ByVal num As Integer) As String
    Get
      If num >= 0 And num <= 5 Then
        Return _femalePortrait(num)
      Else
        Return ""
      End If
    End Get
    Set(ByVal value As String)
      If num >= 0 And num <= 5 Then
        _femalePortrait(num) = value
      End If
    End Set
  End Property


  Public Function ToXElement() As XElement

    ' The portrait lists come from LINQ queries over the arrays, giving six <pic> children per sex
    ' in index order, which is the order LoadXML uses to fill slots 0 to 5.
    ToXElement = <race ID=<%= _Id %>>
                   <name><%= _name %></name>
                   <desc><%= _desc %></desc>
                   <strMod><%= _strMod %></strMod>
                   <dexMod><%= _dexMod %></dexMod>
                   <intMod><%= _intMod %></intMod>
                   <unknowSexPic><%= _unknowSexImage %></unknowSexPic>
                   <maleSexPic><%= _maleImage %></maleSexPic>
                   <femaleSexPic><%= _femaleImage %></femaleSexPic>
                   <portraits>
                     <male><%= From pic In _malePortrait Select <pic><%= pic %></pic> %></male>
                     <female><%= From pic In _femalePortrait Select <pic><%= pic %></pic> %></female>
                   </portraits>
                 </race>

  End Function

  ''' <summary>
  ''' Fields are overwritten one at a time as they are read, so when a step fails, fields set
  ''' earlier keep their new values and later ones keep their old values.
  ''' </summary>
  Public Sub LoadXML(ByVal raceXML As String)
    Dim xrace As XElement
    Dim sReader As New System.IO.StringReader(raceXML)
    Try
      xrace = XElement.Load(sReader)
    Catch ex As Exception
      Failed(raceXML, ex.ToString)
      Exit Sub
    End Try
    Try
      ' A missing or non-numeric ID attribute makes Integer.Parse throw, and the outer Catch
      ' reports it with the full exception text.
      _Id = Integer.Parse(xrace.@ID)
      _name = xrace.<name>.Value
      _desc = xrace.<desc>.Value
      ' A missing <strMod> element yields Nothing, which TryParse rejects, so each modifier
      ' element must exist and hold a whole number.
      If Not Integer.TryParse(xrace.<strMod>.Value, _strMod) Then
        Failed(raceXML, "strMod invalid integer")
        Exit Sub
      End If
      If Not Integer.TryParse(xrace.<dexMod>.Value, _dexMod) Then
        Failed(raceXML, "dexMod invalid integer")
        Exit Sub
      End If
      If Not Integer.TryParse(xrace.<intMod>.Value, _intMod) Then
        Failed(raceXML, "intMod invalid integer")
        Exit Sub
      End If
      _unknowSexImage = xrace.<unknowSexPic>.Value
      _maleImage = xrace.<maleSexPic>.Value
      _femaleImage = xrace.<femaleSexPic>.Value
      Dim portraitList As IEnumerable(Of XElement)
      ' Descendants searches at any depth, so every <pic> anywhere under <male> is counted, not
      ' only direct children.
      portraitList = xrace.Descendants("portraits").Descendants("male").Descendants("pic")
      ' Exactly six are required; five or seven pictures both abort before any male portrait is
      ' changed.
      If portraitList.Count <> 6 Then
        Failed(raceXML, "Invalid Male Portrait Count")
        Exit Sub
      End If
      ' The count check above guarantees positions 0 to 5 exist, so ElementAtOrDefault never
      ' yields Nothing here.
      _malePortrait(0) = portraitList.ElementAtOrDefault(0).Value
      _malePortrait(1) = portraitList.ElementAtOrDefault(1).Value
      _malePortrait(2) = portraitList.ElementAtOrDefault(2).Value
      _malePortrait(3) = portraitList.ElementAtOrDefault(3).Value
      _malePortrait(4) = portraitList.ElementAtOrDefault(4).Value
      _malePortrait(5) = portraitList.ElementAtOrDefault(5).Value

      portraitList = xrace.Descendants("portraits").Descendants("female").Descendants("pic")
      If portraitList.Count <> 6 Then
        Failed(raceXML, "Invalid Female Portrait Count")
        Exit Sub
      End If
      _femalePortrait(0) = portraitList.ElementAtOrDefault(0).Value
      _femalePortrait(1) = portraitList.ElementAtOrDefault(1).Value
      _femalePortrait(2) = portraitList.ElementAtOrDefault(2).Value
      _femalePortrait(3) = portraitList.ElementAtOrDefault(3).Value
      _femalePortrait(4) = portraitList.ElementAtOrDefault(4).Value
      _femalePortrait(5) = portraitList.ElementAtOrDefault(5).Value
    Catch ex As Exception
      Failed(raceXML, ex.ToString)
    End Try
  End Sub

  Private Sub Failed(ByVal xmlString As String, ByVal ex As String)
    MessageBox.Show(xmlString & vbCrLf & vbCrLf & ex, "Failed to LoadXML", MessageBoxButtons.OK, MessageBoxIcon.Error)
  End Sub

  Public ReadOnly Property IsValid() As Boolean
    Get
      Return CheckValidData()
    End Get
  End Property

  Private Function CheckValidData() As Boolean
    ' An unset string is Nothing, which VB's = treats as equal to "", so fields never loaded also
    ' fail. The ID and modifiers are not checked, so zero or negative values pass.
    If _name = "" Or Description = "" Then Return False
    If _unknowSexImage = "" Or _maleImage = "" Or _femaleImage = "" Then Return False
    ' A single empty slot in either array, for example female portrait 3, makes the whole race
    ' invalid.
    For i As Integer = 0 To 5
      If _malePortrait(i) = "" Or _femalePortrait(i) = "" Then Return False
    Next
    Return True
  End Function

End Class
