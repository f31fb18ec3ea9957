' Designer-side half of the administration window. It declares the controls for editing races,
' skills and items, together with two service clients and the objects being edited. Every field
' initializer here runs when the form is built, before the constructor body and so before any
' control exists. The paired hashtables and the per-category loading flags all start empty or
' False. Filling them is left to the other half of the class, which can use the WithEvents fields
' in Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class adminForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates and wires the WithEvents controls below. Until it runs they are
    ''' Nothing, so no Handles-bound control event can fire during construction.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form always releases its handle and child controls, even
        ' if disposing the component container throws.
        Try
            ' components stays Nothing when the designer added no non-visual components. When
            ' disposing is False the call comes from finalization, where other managed objects
            ' must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets event handlers attach through Handles clauses and lets other code in
    ''' the assembly reach these controls. The numbered labels carry no behaviour of their own.
    ''' </summary>
    Friend WithEvents racePortrait1PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents racePortrait6PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents raceIntModNumBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents raceDexModNumBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents raceStrModNumberBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents raceUpdateButton As System.Windows.Forms.Button
    Friend WithEvents raceClearButton As System.Windows.Forms.Button
    ''' <summary>
    ''' The context menu strips give the race and skill lists their delete commands.
    ''' </summary>
    Friend WithEvents racesContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteRaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itemSkillTabPage As System.Windows.Forms.TabPage
    Friend WithEvents skillsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents updateSkillButton As System.Windows.Forms.Button
    Friend WithEvents newSkillButton As System.Windows.Forms.Button
    Friend WithEvents skillDescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents skillNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents skillsListView As System.Windows.Forms.ListView
    Friend WithEvents skillNameColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents skillDescriptionColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents skillsContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteSkillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itemsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents itemsListView As System.Windows.Forms.ListView
    Friend WithEvents itemPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents itemIconPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents updateItemButton As System.Windows.Forms.Button
    Friend WithEvents newItemButton As System.Windows.Forms.Button
    Friend WithEvents itemDescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents itemNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents itemIconComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents itemImageComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents itemTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents requiredSkillComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents itemDamageDiceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents itemDamageDiceButton As System.Windows.Forms.Button
    Friend WithEvents itemHealingDiceButton As System.Windows.Forms.Button
    Friend WithEvents itemHealingDiceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' The NumericUpDown boxes hold the key number, charge count and stat modifiers as Decimal
    ''' values, each limited to the control's own Minimum and Maximum.
    ''' </summary>
    Friend WithEvents itemKeyNumberNumericBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chargesItemComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents numChargesNumbericBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents NewPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Both service clients are built with their parameterless constructors as soon as the form
    ''' instance is created. Declaring them WithEvents lets their completion events be handled with
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents UserClient As New TyranntOnlineUserService.TyranntUserServiceClient
    Private WithEvents CharClient As New TyranntOnlineCharacterService.TyranntCharacterServiceClient
    ''' <summary>
    ''' _token and _adminUsername are Private, so only this class can assign them. Nothing in this
    ''' half of the class sets them.
    ''' </summary>
    Private _token As String = ""
    Private _adminUsername As String = ""
    Private _deleteMe As Boolean = False
    ''' <summary>
    ''' Each current-entity field is pre-created with New, so it is never Nothing, even before any
    ''' record has been selected.
    ''' </summary>
    Private _currentRace As New TyranntEngine.CharacterRace
    ''' <summary>
    ''' _currentPortrait starts at 1. The race portrait controls are declared as
    ''' racePortrait1PictureBox through racePortrait6PictureBox.
    ''' </summary>
    Private _currentPortrait As Integer = 1
    Private _currentSkill As New TyranntEngine.CharacterSkill
    Private _currentItem As New TyranntEngine.InventoryItem
    Private _currentClass As New TyranntEngine.CharacterClass
    Private _currentGuild As New TyranntEngine.CharacterGuild

    ''' <summary>
    ''' The hashtables are declared in pairs, such as _skillTable with _skillValueTable. Each one
    ''' starts empty and is untyped, so stored keys and values are Object and need casting when read
    ''' back.
    ''' </summary>
    Private _itemTypeHashTable As New Hashtable
    Private _itemTypeValueHashTable As New Hashtable
    Private _itemsTable As New Hashtable
    Private _itemsValueTable As New Hashtable
    Private _skillTable As New Hashtable
    Private _skillValueTable As New Hashtable
    Private _classTable As New Hashtable
    Private _classValueTable As New Hashtable


    ''' <summary>
    ''' Each loading flag starts False and covers one category of data.
    ''' </summary>
    Private _loadingItems As Boolean = False
    Private _loadingItemTypes As Boolean = False
    Private _loadingSkills As Boolean = False
    Private _loadingUsers As Boolean = False
    Private _loadingRaces As Boolean = False
    Private _loadingClasses As Boolean = False
    Private _loadingGuilds As Boolean = False

End Class
