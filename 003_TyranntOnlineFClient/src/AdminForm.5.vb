' Partial admin form that releases its designer components on disposal, keeps current race, skill
' and item objects plus six hashtables, and builds its controls when constructed.
Imports TyranntEngine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class adminForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Frees the component list only on an explicit Dispose, and skips it when no
            ' components were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed if freeing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

    Private _currentRace As CharacterRace = New CharacterRace
    Private _currentSkill As CharacterSkill = New CharacterSkill
    Private _currentItem As Item = New Item

    ''' <summary>
    ''' Each table starts empty rather than Nothing.
    ''' </summary>
    Private _itemTypeHashTable As Hashtable = New Hashtable
    Private _itemTypeValueHashTable As Hashtable = New Hashtable

    Private _itemRequiredSkillTable As Hashtable = New Hashtable
    Private _itemRequiresSkillValueTable As Hashtable = New Hashtable

    Private _itemsTable As Hashtable = New Hashtable
    Private _itemsValueTable As Hashtable = New Hashtable

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
