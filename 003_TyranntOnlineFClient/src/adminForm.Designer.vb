Partial Class adminForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.mainTabControl = New System.Windows.Forms.TabControl
        Me.userManagementTabPage = New System.Windows.Forms.TabPage
        Me.userListGroupBox = New System.Windows.Forms.GroupBox
        Me.usersListView = New System.Windows.Forms.ListView
        Me.userIDColHeader = New System.Windows.Forms.ColumnHeader
        Me.loginNameColHeader = New System.Windows.Forms.ColumnHeader
        Me.aliasNameColHeader = New System.Windows.Forms.ColumnHeader
        Me.userGroupColHeader = New System.Windows.Forms.ColumnHeader
        Me.emailAddressColHeader = New System.Windows.Forms.ColumnHeader
        Me.usersContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.deleteUserContextMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdministratorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.characterManagementTabPage = New System.Windows.Forms.TabPage
        Me.charactersListView = New System.Windows.Forms.ListView
        Me.characterIDColHeader = New System.Windows.Forms.ColumnHeader
        Me.charUserIDColHeader = New System.Windows.Forms.ColumnHeader
        Me.charNameColHeader = New System.Windows.Forms.ColumnHeader
        Me.charStrColHeader = New System.Windows.Forms.ColumnHeader
        Me.charDexColHeader = New System.Windows.Forms.ColumnHeader
        Me.charIntColHeader = New System.Windows.Forms.ColumnHeader
        Me.charRaceColHeader = New System.Windows.Forms.ColumnHeader
        Me.charClassColHeader = New System.Windows.Forms.ColumnHeader
        Me.charsContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteCharacterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.characterBuilderTabPage = New System.Windows.Forms.TabPage
        Me.charGenTabControl = New System.Windows.Forms.TabControl
        Me.raceTabPage = New System.Windows.Forms.TabPage
        Me.raceDetailsGroupBox = New System.Windows.Forms.GroupBox
        Me.raceClearButton = New System.Windows.Forms.Button
        Me.raceUpdateButton = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.raceIntModNumBox = New System.Windows.Forms.NumericUpDown
        Me.raceDexModNumBox = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.raceStrModNumberBox = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.racePortrait5PictureBox = New System.Windows.Forms.PictureBox
        Me.racePortrait1PictureBox = New System.Windows.Forms.PictureBox
        Me.racePortrait6PictureBox = New System.Windows.Forms.PictureBox
        Me.racePortrait4PictureBox = New System.Windows.Forms.PictureBox
        Me.racePortrait3PictureBox = New System.Windows.Forms.PictureBox
        Me.racePortrait2PictureBox = New System.Windows.Forms.PictureBox
        Me.racePortraitsComboBox = New System.Windows.Forms.ComboBox
        Me.racePortraitFemailRadioButton = New System.Windows.Forms.RadioButton
        Me.racePortraitMailRadioButton = New System.Windows.Forms.RadioButton
        Me.raceImageGroupBox = New System.Windows.Forms.GroupBox
        Me.unknownRaceImageRadioButton = New System.Windows.Forms.RadioButton
        Me.raceImagesComboBox = New System.Windows.Forms.ComboBox
        Me.femaleRaceImageComboBox = New System.Windows.Forms.RadioButton
        Me.maleRaceImageComboBox = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.raceImagePictureBox = New System.Windows.Forms.PictureBox
        Me.raceDescriptionLabel = New System.Windows.Forms.Label
        Me.newRaceButton = New System.Windows.Forms.Button
        Me.raceDescriptionTextBox = New System.Windows.Forms.TextBox
        Me.raceNameTextBox = New System.Windows.Forms.TextBox
        Me.raceNameLabel = New System.Windows.Forms.Label
        Me.racesGroupBox = New System.Windows.Forms.GroupBox
        Me.racesListView = New System.Windows.Forms.ListView
        Me.raceIDColHeader = New System.Windows.Forms.ColumnHeader
        Me.raceNameColHeader = New System.Windows.Forms.ColumnHeader
        Me.racesContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteRaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.classTabPage = New System.Windows.Forms.TabPage
        Me.classesGroupBox = New System.Windows.Forms.GroupBox
        Me.classMinimumAttrGroupBox = New System.Windows.Forms.GroupBox
        Me.classMinIntNumberBox = New System.Windows.Forms.NumericUpDown
        Me.Label25 = New System.Windows.Forms.Label
        Me.classMinDexNumberBox = New System.Windows.Forms.NumericUpDown
        Me.Label24 = New System.Windows.Forms.Label
        Me.classMinStrNumberBox = New System.Windows.Forms.NumericUpDown
        Me.Label23 = New System.Windows.Forms.Label
        Me.initialItemsGroupBox = New System.Windows.Forms.GroupBox
        Me.classInitialItemsListView = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.classInitialItemsContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.classAddItemButton = New System.Windows.Forms.Button
        Me.classInitialItemsComboBox = New System.Windows.Forms.ComboBox
        Me.initialSkillsGroupBox = New System.Windows.Forms.GroupBox
        Me.classInitialSkillsListView = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.classInitialSkillsContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveSkillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.addClassSkillButton = New System.Windows.Forms.Button
        Me.classSkillComboBox = New System.Windows.Forms.ComboBox
        Me.clearClassButton = New System.Windows.Forms.Button
        Me.updateClassButton = New System.Windows.Forms.Button
        Me.newClassButton = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.classDescriptionTextBox = New System.Windows.Forms.TextBox
        Me.classNameTextBox = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.classesListView = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.classesContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteClassToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.guildsGroupBox = New System.Windows.Forms.GroupBox
        Me.updateGuildButton = New System.Windows.Forms.Button
        Me.newGuildButton = New System.Windows.Forms.Button
        Me.guildsListView = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.guildsContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteGuildToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label22 = New System.Windows.Forms.Label
        Me.guildInitialClassComboBox = New System.Windows.Forms.ComboBox
        Me.guildDescriptionTextBox = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.guildNameTextBox = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.itemSkillTabPage = New System.Windows.Forms.TabPage
        Me.itemsGroupBox = New System.Windows.Forms.GroupBox
        Me.itemDefenceValueNumberBox = New System.Windows.Forms.NumericUpDown
        Me.Label17 = New System.Windows.Forms.Label
        Me.chargesItemComboBox = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.numChargesNumbericBox = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.itemKeyNumberNumericBox = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.itemHealingDiceButton = New System.Windows.Forms.Button
        Me.itemHealingDiceTextBox = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.itemDamageDiceButton = New System.Windows.Forms.Button
        Me.itemDamageDiceTextBox = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.requiredSkillComboBox = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.itemTypeComboBox = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.itemIconComboBox = New System.Windows.Forms.ComboBox
        Me.itemImageComboBox = New System.Windows.Forms.ComboBox
        Me.itemPictureBox = New System.Windows.Forms.PictureBox
        Me.itemIconPictureBox = New System.Windows.Forms.PictureBox
        Me.updateItemButton = New System.Windows.Forms.Button
        Me.newItemButton = New System.Windows.Forms.Button
        Me.itemDescriptionTextBox = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.itemNameTextBox = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.itemsListView = New System.Windows.Forms.ListView
        Me.itemIDColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.itemNameColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.itemsContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.skillsGroupBox = New System.Windows.Forms.GroupBox
        Me.skillsListView = New System.Windows.Forms.ListView
        Me.skillNameColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.skillDescriptionColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.skillsContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteSkillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.updateSkillButton = New System.Windows.Forms.Button
        Me.newSkillButton = New System.Windows.Forms.Button
        Me.skillDescriptionTextBox = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.skillNameTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.statusToolStripLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.mainTabControl.SuspendLayout()
        Me.userManagementTabPage.SuspendLayout()
        Me.userListGroupBox.SuspendLayout()
        Me.usersContextMenuStrip.SuspendLayout()
        Me.characterManagementTabPage.SuspendLayout()
        Me.charsContextMenuStrip.SuspendLayout()
        Me.characterBuilderTabPage.SuspendLayout()
        Me.charGenTabControl.SuspendLayout()
        Me.raceTabPage.SuspendLayout()
        Me.raceDetailsGroupBox.SuspendLayout()
        CType(Me.raceIntModNumBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.raceDexModNumBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.raceStrModNumberBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.racePortrait5PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.racePortrait1PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.racePortrait6PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.racePortrait4PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.racePortrait3PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.racePortrait2PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.raceImageGroupBox.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.raceImagePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.racesGroupBox.SuspendLayout()
        Me.racesContextMenuStrip.SuspendLayout()
        Me.classTabPage.SuspendLayout()
        Me.classesGroupBox.SuspendLayout()
        Me.classMinimumAttrGroupBox.SuspendLayout()
        CType(Me.classMinIntNumberBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.classMinDexNumberBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.classMinStrNumberBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.initialItemsGroupBox.SuspendLayout()
        Me.classInitialItemsContextMenuStrip.SuspendLayout()
        Me.initialSkillsGroupBox.SuspendLayout()
        Me.classInitialSkillsContextMenuStrip.SuspendLayout()
        Me.classesContextMenuStrip.SuspendLayout()
        Me.guildsGroupBox.SuspendLayout()
        Me.guildsContextMenuStrip.SuspendLayout()
        Me.itemSkillTabPage.SuspendLayout()
        Me.itemsGroupBox.SuspendLayout()
        CType(Me.itemDefenceValueNumberBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numChargesNumbericBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.itemKeyNumberNumericBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.itemPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.itemIconPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.itemsContextMenuStrip.SuspendLayout()
        Me.skillsGroupBox.SuspendLayout()
        Me.skillsContextMenuStrip.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mainTabControl
        '
        Me.mainTabControl.Controls.Add(Me.userManagementTabPage)
        Me.mainTabControl.Controls.Add(Me.characterManagementTabPage)
        Me.mainTabControl.Controls.Add(Me.characterBuilderTabPage)
        Me.mainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mainTabControl.Location = New System.Drawing.Point(0, 0)
        Me.mainTabControl.Name = "mainTabControl"
        Me.mainTabControl.SelectedIndex = 0
        Me.mainTabControl.Size = New System.Drawing.Size(890, 542)
        Me.mainTabControl.TabIndex = 0
        '
        'userManagementTabPage
        '
        Me.userManagementTabPage.Controls.Add(Me.userListGroupBox)
        Me.userManagementTabPage.Location = New System.Drawing.Point(4, 22)
        Me.userManagementTabPage.Name = "userManagementTabPage"
        Me.userManagementTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.userManagementTabPage.Size = New System.Drawing.Size(882, 516)
        Me.userManagementTabPage.TabIndex = 0
        Me.userManagementTabPage.Text = "User Management"
        Me.userManagementTabPage.UseVisualStyleBackColor = True
        '
        'userListGroupBox
        '
        Me.userListGroupBox.Controls.Add(Me.usersListView)
        Me.userListGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userListGroupBox.Location = New System.Drawing.Point(3, 3)
        Me.userListGroupBox.Name = "userListGroupBox"
        Me.userListGroupBox.Size = New System.Drawing.Size(876, 510)
        Me.userListGroupBox.TabIndex = 0
        Me.userListGroupBox.TabStop = False
        Me.userListGroupBox.Text = "User List"
        '
        'usersListView
        '
        Me.usersListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.userIDColHeader, Me.loginNameColHeader, Me.aliasNameColHeader, Me.userGroupColHeader, Me.emailAddressColHeader})
        Me.usersListView.ContextMenuStrip = Me.usersContextMenuStrip
        Me.usersListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.usersListView.FullRowSelect = True
        Me.usersListView.GridLines = True
        Me.usersListView.Location = New System.Drawing.Point(3, 16)
        Me.usersListView.Name = "usersListView"
        Me.usersListView.Size = New System.Drawing.Size(870, 491)
        Me.usersListView.TabIndex = 1
        Me.usersListView.UseCompatibleStateImageBehavior = False
        Me.usersListView.View = System.Windows.Forms.View.Details
        '
        'userIDColHeader
        '
        Me.userIDColHeader.Text = "User ID"
        '
        'loginNameColHeader
        '
        Me.loginNameColHeader.Text = "Login Name"
        Me.loginNameColHeader.Width = 120
        '
        'aliasNameColHeader
        '
        Me.aliasNameColHeader.Text = "Alias Name"
        Me.aliasNameColHeader.Width = 120
        '
        'userGroupColHeader
        '
        Me.userGroupColHeader.Text = "User Group"
        Me.userGroupColHeader.Width = 80
        '
        'emailAddressColHeader
        '
        Me.emailAddressColHeader.Text = "Email Address"
        Me.emailAddressColHeader.Width = 200
        '
        'usersContextMenuStrip
        '
        Me.usersContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.deleteUserContextMenuItem, Me.UserGroupToolStripMenuItem, Me.NewPasswordToolStripMenuItem})
        Me.usersContextMenuStrip.Name = "usersContextMenuStrip"
        Me.usersContextMenuStrip.Size = New System.Drawing.Size(152, 70)
        '
        'deleteUserContextMenuItem
        '
        Me.deleteUserContextMenuItem.Name = "deleteUserContextMenuItem"
        Me.deleteUserContextMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.deleteUserContextMenuItem.Text = "Delete User"
        '
        'UserGroupToolStripMenuItem
        '
        Me.UserGroupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdministratorToolStripMenuItem, Me.UserToolStripMenuItem})
        Me.UserGroupToolStripMenuItem.Name = "UserGroupToolStripMenuItem"
        Me.UserGroupToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.UserGroupToolStripMenuItem.Text = "User Group"
        '
        'AdministratorToolStripMenuItem
        '
        Me.AdministratorToolStripMenuItem.Name = "AdministratorToolStripMenuItem"
        Me.AdministratorToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.AdministratorToolStripMenuItem.Text = "Administrator"
        '
        'UserToolStripMenuItem
        '
        Me.UserToolStripMenuItem.Name = "UserToolStripMenuItem"
        Me.UserToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.UserToolStripMenuItem.Text = "User"
        '
        'NewPasswordToolStripMenuItem
        '
        Me.NewPasswordToolStripMenuItem.Name = "NewPasswordToolStripMenuItem"
        Me.NewPasswordToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.NewPasswordToolStripMenuItem.Text = "New Password"
        '
        'characterManagementTabPage
        '
        Me.characterManagementTabPage.Controls.Add(Me.charactersListView)
        Me.characterManagementTabPage.Location = New System.Drawing.Point(4, 22)
        Me.characterManagementTabPage.Name = "characterManagementTabPage"
        Me.characterManagementTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.characterManagementTabPage.Size = New System.Drawing.Size(882, 516)
        Me.characterManagementTabPage.TabIndex = 1
        Me.characterManagementTabPage.Text = "Character Management"
        Me.characterManagementTabPage.UseVisualStyleBackColor = True
        '
        'charactersListView
        '
        Me.charactersListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.characterIDColHeader, Me.charUserIDColHeader, Me.charNameColHeader, Me.charStrColHeader, Me.charDexColHeader, Me.charIntColHeader, Me.charRaceColHeader, Me.charClassColHeader})
        Me.charactersListView.ContextMenuStrip = Me.charsContextMenuStrip
        Me.charactersListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.charactersListView.FullRowSelect = True
        Me.charactersListView.GridLines = True
        Me.charactersListView.Location = New System.Drawing.Point(3, 3)
        Me.charactersListView.Name = "charactersListView"
        Me.charactersListView.Size = New System.Drawing.Size(876, 510)
        Me.charactersListView.TabIndex = 0
        Me.charactersListView.UseCompatibleStateImageBehavior = False
        Me.charactersListView.View = System.Windows.Forms.View.Details
        '
        'characterIDColHeader
        '
        Me.characterIDColHeader.Text = "ID"
        '
        'charUserIDColHeader
        '
        Me.charUserIDColHeader.Text = "User ID"
        '
        'charNameColHeader
        '
        Me.charNameColHeader.Text = "Character Name"
        Me.charNameColHeader.Width = 150
        '
        'charStrColHeader
        '
        Me.charStrColHeader.Text = "Str"
        Me.charStrColHeader.Width = 40
        '
        'charDexColHeader
        '
        Me.charDexColHeader.Text = "Dex"
        Me.charDexColHeader.Width = 40
        '
        'charIntColHeader
        '
        Me.charIntColHeader.Text = "Int"
        Me.charIntColHeader.Width = 40
        '
        'charRaceColHeader
        '
        Me.charRaceColHeader.Text = "Race"
        Me.charRaceColHeader.Width = 120
        '
        'charClassColHeader
        '
        Me.charClassColHeader.Text = "Class"
        Me.charClassColHeader.Width = 120
        '
        'charsContextMenuStrip
        '
        Me.charsContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteCharacterToolStripMenuItem})
        Me.charsContextMenuStrip.Name = "charsContextMenuStrip"
        Me.charsContextMenuStrip.Size = New System.Drawing.Size(162, 26)
        '
        'DeleteCharacterToolStripMenuItem
        '
        Me.DeleteCharacterToolStripMenuItem.Name = "DeleteCharacterToolStripMenuItem"
        Me.DeleteCharacterToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.DeleteCharacterToolStripMenuItem.Text = "Delete Character"
        '
        'characterBuilderTabPage
        '
        Me.characterBuilderTabPage.Controls.Add(Me.charGenTabControl)
        Me.characterBuilderTabPage.Location = New System.Drawing.Point(4, 22)
        Me.characterBuilderTabPage.Name = "characterBuilderTabPage"
        Me.characterBuilderTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.characterBuilderTabPage.Size = New System.Drawing.Size(882, 516)
        Me.characterBuilderTabPage.TabIndex = 2
        Me.characterBuilderTabPage.Text = "Character Builder"
        Me.characterBuilderTabPage.UseVisualStyleBackColor = True
        '
        'charGenTabControl
        '
        Me.charGenTabControl.Controls.Add(Me.raceTabPage)
        Me.charGenTabControl.Controls.Add(Me.classTabPage)
        Me.charGenTabControl.Controls.Add(Me.itemSkillTabPage)
        Me.charGenTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.charGenTabControl.Location = New System.Drawing.Point(3, 3)
        Me.charGenTabControl.Name = "charGenTabControl"
        Me.charGenTabControl.SelectedIndex = 0
        Me.charGenTabControl.Size = New System.Drawing.Size(876, 510)
        Me.charGenTabControl.TabIndex = 0
        '
        'raceTabPage
        '
        Me.raceTabPage.Controls.Add(Me.raceDetailsGroupBox)
        Me.raceTabPage.Controls.Add(Me.racesGroupBox)
        Me.raceTabPage.Location = New System.Drawing.Point(4, 22)
        Me.raceTabPage.Name = "raceTabPage"
        Me.raceTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.raceTabPage.Size = New System.Drawing.Size(868, 484)
        Me.raceTabPage.TabIndex = 0
        Me.raceTabPage.Text = "Races"
        Me.raceTabPage.UseVisualStyleBackColor = True
        '
        'raceDetailsGroupBox
        '
        Me.raceDetailsGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.raceDetailsGroupBox.Controls.Add(Me.raceClearButton)
        Me.raceDetailsGroupBox.Controls.Add(Me.raceUpdateButton)
        Me.raceDetailsGroupBox.Controls.Add(Me.Label3)
        Me.raceDetailsGroupBox.Controls.Add(Me.raceIntModNumBox)
        Me.raceDetailsGroupBox.Controls.Add(Me.raceDexModNumBox)
        Me.raceDetailsGroupBox.Controls.Add(Me.Label2)
        Me.raceDetailsGroupBox.Controls.Add(Me.raceStrModNumberBox)
        Me.raceDetailsGroupBox.Controls.Add(Me.Label1)
        Me.raceDetailsGroupBox.Controls.Add(Me.GroupBox1)
        Me.raceDetailsGroupBox.Controls.Add(Me.raceImageGroupBox)
        Me.raceDetailsGroupBox.Controls.Add(Me.raceDescriptionLabel)
        Me.raceDetailsGroupBox.Controls.Add(Me.newRaceButton)
        Me.raceDetailsGroupBox.Controls.Add(Me.raceDescriptionTextBox)
        Me.raceDetailsGroupBox.Controls.Add(Me.raceNameTextBox)
        Me.raceDetailsGroupBox.Controls.Add(Me.raceNameLabel)
        Me.raceDetailsGroupBox.Location = New System.Drawing.Point(202, 6)
        Me.raceDetailsGroupBox.Name = "raceDetailsGroupBox"
        Me.raceDetailsGroupBox.Size = New System.Drawing.Size(660, 469)
        Me.raceDetailsGroupBox.TabIndex = 1
        Me.raceDetailsGroupBox.TabStop = False
        Me.raceDetailsGroupBox.Text = "Race Details"
        '
        'raceClearButton
        '
        Me.raceClearButton.Location = New System.Drawing.Point(120, 182)
        Me.raceClearButton.Name = "raceClearButton"
        Me.raceClearButton.Size = New System.Drawing.Size(165, 23)
        Me.raceClearButton.TabIndex = 14
        Me.raceClearButton.Text = "Clear"
        Me.raceClearButton.UseVisualStyleBackColor = True
        '
        'raceUpdateButton
        '
        Me.raceUpdateButton.Location = New System.Drawing.Point(120, 153)
        Me.raceUpdateButton.Name = "raceUpdateButton"
        Me.raceUpdateButton.Size = New System.Drawing.Size(165, 23)
        Me.raceUpdateButton.TabIndex = 13
        Me.raceUpdateButton.Text = "Update"
        Me.raceUpdateButton.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 178)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "IntMod"
        '
        'raceIntModNumBox
        '
        Me.raceIntModNumBox.Location = New System.Drawing.Point(56, 176)
        Me.raceIntModNumBox.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.raceIntModNumBox.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.raceIntModNumBox.Name = "raceIntModNumBox"
        Me.raceIntModNumBox.Size = New System.Drawing.Size(55, 20)
        Me.raceIntModNumBox.TabIndex = 11
        '
        'raceDexModNumBox
        '
        Me.raceDexModNumBox.Location = New System.Drawing.Point(56, 150)
        Me.raceDexModNumBox.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.raceDexModNumBox.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.raceDexModNumBox.Name = "raceDexModNumBox"
        Me.raceDexModNumBox.Size = New System.Drawing.Size(55, 20)
        Me.raceDexModNumBox.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Dex Mod"
        '
        'raceStrModNumberBox
        '
        Me.raceStrModNumberBox.Location = New System.Drawing.Point(56, 124)
        Me.raceStrModNumberBox.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.raceStrModNumberBox.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.raceStrModNumberBox.Name = "raceStrModNumberBox"
        Me.raceStrModNumberBox.Size = New System.Drawing.Size(55, 20)
        Me.raceStrModNumberBox.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 126)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Str Mod"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.racePortrait5PictureBox)
        Me.GroupBox1.Controls.Add(Me.racePortrait1PictureBox)
        Me.GroupBox1.Controls.Add(Me.racePortrait6PictureBox)
        Me.GroupBox1.Controls.Add(Me.racePortrait4PictureBox)
        Me.GroupBox1.Controls.Add(Me.racePortrait3PictureBox)
        Me.GroupBox1.Controls.Add(Me.racePortrait2PictureBox)
        Me.GroupBox1.Controls.Add(Me.racePortraitsComboBox)
        Me.GroupBox1.Controls.Add(Me.racePortraitFemailRadioButton)
        Me.GroupBox1.Controls.Add(Me.racePortraitMailRadioButton)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 206)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(273, 257)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Race Portraits"
        '
        'racePortrait5PictureBox
        '
        Me.racePortrait5PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.racePortrait5PictureBox.Location = New System.Drawing.Point(97, 147)
        Me.racePortrait5PictureBox.Name = "racePortrait5PictureBox"
        Me.racePortrait5PictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortrait5PictureBox.TabIndex = 8
        Me.racePortrait5PictureBox.TabStop = False
        '
        'racePortrait1PictureBox
        '
        Me.racePortrait1PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.racePortrait1PictureBox.Location = New System.Drawing.Point(9, 46)
        Me.racePortrait1PictureBox.Name = "racePortrait1PictureBox"
        Me.racePortrait1PictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortrait1PictureBox.TabIndex = 7
        Me.racePortrait1PictureBox.TabStop = False
        '
        'racePortrait6PictureBox
        '
        Me.racePortrait6PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.racePortrait6PictureBox.Location = New System.Drawing.Point(185, 147)
        Me.racePortrait6PictureBox.Name = "racePortrait6PictureBox"
        Me.racePortrait6PictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortrait6PictureBox.TabIndex = 6
        Me.racePortrait6PictureBox.TabStop = False
        '
        'racePortrait4PictureBox
        '
        Me.racePortrait4PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.racePortrait4PictureBox.Location = New System.Drawing.Point(9, 147)
        Me.racePortrait4PictureBox.Name = "racePortrait4PictureBox"
        Me.racePortrait4PictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortrait4PictureBox.TabIndex = 5
        Me.racePortrait4PictureBox.TabStop = False
        '
        'racePortrait3PictureBox
        '
        Me.racePortrait3PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.racePortrait3PictureBox.Location = New System.Drawing.Point(185, 46)
        Me.racePortrait3PictureBox.Name = "racePortrait3PictureBox"
        Me.racePortrait3PictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortrait3PictureBox.TabIndex = 4
        Me.racePortrait3PictureBox.TabStop = False
        '
        'racePortrait2PictureBox
        '
        Me.racePortrait2PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.racePortrait2PictureBox.Location = New System.Drawing.Point(97, 46)
        Me.racePortrait2PictureBox.Name = "racePortrait2PictureBox"
        Me.racePortrait2PictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortrait2PictureBox.TabIndex = 3
        Me.racePortrait2PictureBox.TabStop = False
        '
        'racePortraitsComboBox
        '
        Me.racePortraitsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.racePortraitsComboBox.FormattingEnabled = True
        Me.racePortraitsComboBox.Location = New System.Drawing.Point(125, 19)
        Me.racePortraitsComboBox.Name = "racePortraitsComboBox"
        Me.racePortraitsComboBox.Size = New System.Drawing.Size(142, 21)
        Me.racePortraitsComboBox.TabIndex = 2
        '
        'racePortraitFemailRadioButton
        '
        Me.racePortraitFemailRadioButton.AutoSize = True
        Me.racePortraitFemailRadioButton.Location = New System.Drawing.Point(60, 19)
        Me.racePortraitFemailRadioButton.Name = "racePortraitFemailRadioButton"
        Me.racePortraitFemailRadioButton.Size = New System.Drawing.Size(59, 17)
        Me.racePortraitFemailRadioButton.TabIndex = 1
        Me.racePortraitFemailRadioButton.Text = "Female"
        Me.racePortraitFemailRadioButton.UseVisualStyleBackColor = True
        '
        'racePortraitMailRadioButton
        '
        Me.racePortraitMailRadioButton.AutoSize = True
        Me.racePortraitMailRadioButton.Checked = True
        Me.racePortraitMailRadioButton.Location = New System.Drawing.Point(6, 19)
        Me.racePortraitMailRadioButton.Name = "racePortraitMailRadioButton"
        Me.racePortraitMailRadioButton.Size = New System.Drawing.Size(48, 17)
        Me.racePortraitMailRadioButton.TabIndex = 0
        Me.racePortraitMailRadioButton.TabStop = True
        Me.racePortraitMailRadioButton.Text = "Male"
        Me.racePortraitMailRadioButton.UseVisualStyleBackColor = True
        '
        'raceImageGroupBox
        '
        Me.raceImageGroupBox.Controls.Add(Me.unknownRaceImageRadioButton)
        Me.raceImageGroupBox.Controls.Add(Me.raceImagesComboBox)
        Me.raceImageGroupBox.Controls.Add(Me.femaleRaceImageComboBox)
        Me.raceImageGroupBox.Controls.Add(Me.maleRaceImageComboBox)
        Me.raceImageGroupBox.Controls.Add(Me.Panel1)
        Me.raceImageGroupBox.Location = New System.Drawing.Point(291, 19)
        Me.raceImageGroupBox.Name = "raceImageGroupBox"
        Me.raceImageGroupBox.Size = New System.Drawing.Size(363, 444)
        Me.raceImageGroupBox.TabIndex = 5
        Me.raceImageGroupBox.TabStop = False
        Me.raceImageGroupBox.Text = "Race Image"
        '
        'unknownRaceImageRadioButton
        '
        Me.unknownRaceImageRadioButton.AutoSize = True
        Me.unknownRaceImageRadioButton.Checked = True
        Me.unknownRaceImageRadioButton.Location = New System.Drawing.Point(125, 19)
        Me.unknownRaceImageRadioButton.Name = "unknownRaceImageRadioButton"
        Me.unknownRaceImageRadioButton.Size = New System.Drawing.Size(71, 17)
        Me.unknownRaceImageRadioButton.TabIndex = 4
        Me.unknownRaceImageRadioButton.TabStop = True
        Me.unknownRaceImageRadioButton.Text = "Unknown"
        Me.unknownRaceImageRadioButton.UseVisualStyleBackColor = True
        '
        'raceImagesComboBox
        '
        Me.raceImagesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.raceImagesComboBox.FormattingEnabled = True
        Me.raceImagesComboBox.Location = New System.Drawing.Point(202, 18)
        Me.raceImagesComboBox.Name = "raceImagesComboBox"
        Me.raceImagesComboBox.Size = New System.Drawing.Size(155, 21)
        Me.raceImagesComboBox.TabIndex = 3
        '
        'femaleRaceImageComboBox
        '
        Me.femaleRaceImageComboBox.AutoSize = True
        Me.femaleRaceImageComboBox.Location = New System.Drawing.Point(60, 19)
        Me.femaleRaceImageComboBox.Name = "femaleRaceImageComboBox"
        Me.femaleRaceImageComboBox.Size = New System.Drawing.Size(59, 17)
        Me.femaleRaceImageComboBox.TabIndex = 2
        Me.femaleRaceImageComboBox.Text = "Female"
        Me.femaleRaceImageComboBox.UseVisualStyleBackColor = True
        '
        'maleRaceImageComboBox
        '
        Me.maleRaceImageComboBox.AutoSize = True
        Me.maleRaceImageComboBox.Location = New System.Drawing.Point(6, 19)
        Me.maleRaceImageComboBox.Name = "maleRaceImageComboBox"
        Me.maleRaceImageComboBox.Size = New System.Drawing.Size(48, 17)
        Me.maleRaceImageComboBox.TabIndex = 1
        Me.maleRaceImageComboBox.Text = "Male"
        Me.maleRaceImageComboBox.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.raceImagePictureBox)
        Me.Panel1.Location = New System.Drawing.Point(6, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(351, 396)
        Me.Panel1.TabIndex = 0
        '
        'raceImagePictureBox
        '
        Me.raceImagePictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.raceImagePictureBox.Location = New System.Drawing.Point(0, 0)
        Me.raceImagePictureBox.Name = "raceImagePictureBox"
        Me.raceImagePictureBox.Size = New System.Drawing.Size(351, 396)
        Me.raceImagePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.raceImagePictureBox.TabIndex = 0
        Me.raceImagePictureBox.TabStop = False
        '
        'raceDescriptionLabel
        '
        Me.raceDescriptionLabel.AutoSize = True
        Me.raceDescriptionLabel.Location = New System.Drawing.Point(117, 45)
        Me.raceDescriptionLabel.Name = "raceDescriptionLabel"
        Me.raceDescriptionLabel.Size = New System.Drawing.Size(60, 13)
        Me.raceDescriptionLabel.TabIndex = 3
        Me.raceDescriptionLabel.Text = "Description"
        '
        'newRaceButton
        '
        Me.newRaceButton.Location = New System.Drawing.Point(120, 124)
        Me.newRaceButton.Name = "newRaceButton"
        Me.newRaceButton.Size = New System.Drawing.Size(165, 23)
        Me.newRaceButton.TabIndex = 0
        Me.newRaceButton.Text = "New"
        Me.newRaceButton.UseVisualStyleBackColor = True
        '
        'raceDescriptionTextBox
        '
        Me.raceDescriptionTextBox.Location = New System.Drawing.Point(9, 61)
        Me.raceDescriptionTextBox.Multiline = True
        Me.raceDescriptionTextBox.Name = "raceDescriptionTextBox"
        Me.raceDescriptionTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.raceDescriptionTextBox.Size = New System.Drawing.Size(276, 57)
        Me.raceDescriptionTextBox.TabIndex = 4
        '
        'raceNameTextBox
        '
        Me.raceNameTextBox.Location = New System.Drawing.Point(47, 19)
        Me.raceNameTextBox.Name = "raceNameTextBox"
        Me.raceNameTextBox.Size = New System.Drawing.Size(238, 20)
        Me.raceNameTextBox.TabIndex = 1
        '
        'raceNameLabel
        '
        Me.raceNameLabel.AutoSize = True
        Me.raceNameLabel.Location = New System.Drawing.Point(6, 19)
        Me.raceNameLabel.Name = "raceNameLabel"
        Me.raceNameLabel.Size = New System.Drawing.Size(35, 13)
        Me.raceNameLabel.TabIndex = 2
        Me.raceNameLabel.Text = "Name"
        '
        'racesGroupBox
        '
        Me.racesGroupBox.Controls.Add(Me.racesListView)
        Me.racesGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.racesGroupBox.Name = "racesGroupBox"
        Me.racesGroupBox.Size = New System.Drawing.Size(190, 469)
        Me.racesGroupBox.TabIndex = 0
        Me.racesGroupBox.TabStop = False
        Me.racesGroupBox.Text = "Race List"
        '
        'racesListView
        '
        Me.racesListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.raceIDColHeader, Me.raceNameColHeader})
        Me.racesListView.ContextMenuStrip = Me.racesContextMenuStrip
        Me.racesListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.racesListView.FullRowSelect = True
        Me.racesListView.GridLines = True
        Me.racesListView.Location = New System.Drawing.Point(3, 16)
        Me.racesListView.Name = "racesListView"
        Me.racesListView.Size = New System.Drawing.Size(184, 450)
        Me.racesListView.TabIndex = 0
        Me.racesListView.UseCompatibleStateImageBehavior = False
        Me.racesListView.View = System.Windows.Forms.View.Details
        '
        'raceIDColHeader
        '
        Me.raceIDColHeader.Text = "ID"
        '
        'raceNameColHeader
        '
        Me.raceNameColHeader.Text = "Name"
        Me.raceNameColHeader.Width = 120
        '
        'racesContextMenuStrip
        '
        Me.racesContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteRaceToolStripMenuItem})
        Me.racesContextMenuStrip.Name = "racesContextMenuStrip"
        Me.racesContextMenuStrip.Size = New System.Drawing.Size(136, 26)
        '
        'DeleteRaceToolStripMenuItem
        '
        Me.DeleteRaceToolStripMenuItem.Name = "DeleteRaceToolStripMenuItem"
        Me.DeleteRaceToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.DeleteRaceToolStripMenuItem.Text = "Delete Race"
        '
        'classTabPage
        '
        Me.classTabPage.Controls.Add(Me.classesGroupBox)
        Me.classTabPage.Controls.Add(Me.guildsGroupBox)
        Me.classTabPage.Location = New System.Drawing.Point(4, 22)
        Me.classTabPage.Name = "classTabPage"
        Me.classTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.classTabPage.Size = New System.Drawing.Size(868, 484)
        Me.classTabPage.TabIndex = 1
        Me.classTabPage.Text = "Guilds/Classes"
        Me.classTabPage.UseVisualStyleBackColor = True
        '
        'classesGroupBox
        '
        Me.classesGroupBox.Controls.Add(Me.classMinimumAttrGroupBox)
        Me.classesGroupBox.Controls.Add(Me.initialItemsGroupBox)
        Me.classesGroupBox.Controls.Add(Me.initialSkillsGroupBox)
        Me.classesGroupBox.Controls.Add(Me.clearClassButton)
        Me.classesGroupBox.Controls.Add(Me.updateClassButton)
        Me.classesGroupBox.Controls.Add(Me.newClassButton)
        Me.classesGroupBox.Controls.Add(Me.Label19)
        Me.classesGroupBox.Controls.Add(Me.classDescriptionTextBox)
        Me.classesGroupBox.Controls.Add(Me.classNameTextBox)
        Me.classesGroupBox.Controls.Add(Me.Label18)
        Me.classesGroupBox.Controls.Add(Me.classesListView)
        Me.classesGroupBox.Location = New System.Drawing.Point(262, 6)
        Me.classesGroupBox.Name = "classesGroupBox"
        Me.classesGroupBox.Size = New System.Drawing.Size(600, 472)
        Me.classesGroupBox.TabIndex = 1
        Me.classesGroupBox.TabStop = False
        Me.classesGroupBox.Text = "Classes"
        '
        'classMinimumAttrGroupBox
        '
        Me.classMinimumAttrGroupBox.Controls.Add(Me.classMinIntNumberBox)
        Me.classMinimumAttrGroupBox.Controls.Add(Me.Label25)
        Me.classMinimumAttrGroupBox.Controls.Add(Me.classMinDexNumberBox)
        Me.classMinimumAttrGroupBox.Controls.Add(Me.Label24)
        Me.classMinimumAttrGroupBox.Controls.Add(Me.classMinStrNumberBox)
        Me.classMinimumAttrGroupBox.Controls.Add(Me.Label23)
        Me.classMinimumAttrGroupBox.Location = New System.Drawing.Point(216, 146)
        Me.classMinimumAttrGroupBox.Name = "classMinimumAttrGroupBox"
        Me.classMinimumAttrGroupBox.Size = New System.Drawing.Size(378, 90)
        Me.classMinimumAttrGroupBox.TabIndex = 10
        Me.classMinimumAttrGroupBox.TabStop = False
        Me.classMinimumAttrGroupBox.Text = "Minimum Attributes"
        '
        'classMinIntNumberBox
        '
        Me.classMinIntNumberBox.Location = New System.Drawing.Point(218, 19)
        Me.classMinIntNumberBox.Name = "classMinIntNumberBox"
        Me.classMinIntNumberBox.Size = New System.Drawing.Size(46, 20)
        Me.classMinIntNumberBox.TabIndex = 5
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(131, 21)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(81, 13)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Min Intelligence"
        '
        'classMinDexNumberBox
        '
        Me.classMinDexNumberBox.Location = New System.Drawing.Point(79, 45)
        Me.classMinDexNumberBox.Name = "classMinDexNumberBox"
        Me.classMinDexNumberBox.Size = New System.Drawing.Size(46, 20)
        Me.classMinDexNumberBox.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 47)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 13)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Min Dexterity"
        '
        'classMinStrNumberBox
        '
        Me.classMinStrNumberBox.Location = New System.Drawing.Point(79, 19)
        Me.classMinStrNumberBox.Name = "classMinStrNumberBox"
        Me.classMinStrNumberBox.Size = New System.Drawing.Size(46, 20)
        Me.classMinStrNumberBox.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Min Strength"
        '
        'initialItemsGroupBox
        '
        Me.initialItemsGroupBox.Controls.Add(Me.classInitialItemsListView)
        Me.initialItemsGroupBox.Controls.Add(Me.classAddItemButton)
        Me.initialItemsGroupBox.Controls.Add(Me.classInitialItemsComboBox)
        Me.initialItemsGroupBox.Location = New System.Drawing.Point(414, 242)
        Me.initialItemsGroupBox.Name = "initialItemsGroupBox"
        Me.initialItemsGroupBox.Size = New System.Drawing.Size(180, 224)
        Me.initialItemsGroupBox.TabIndex = 9
        Me.initialItemsGroupBox.TabStop = False
        Me.initialItemsGroupBox.Text = "Initial Items"
        '
        'classInitialItemsListView
        '
        Me.classInitialItemsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.classInitialItemsListView.ContextMenuStrip = Me.classInitialItemsContextMenuStrip
        Me.classInitialItemsListView.FullRowSelect = True
        Me.classInitialItemsListView.GridLines = True
        Me.classInitialItemsListView.Location = New System.Drawing.Point(6, 75)
        Me.classInitialItemsListView.Name = "classInitialItemsListView"
        Me.classInitialItemsListView.Size = New System.Drawing.Size(168, 142)
        Me.classInitialItemsListView.TabIndex = 7
        Me.classInitialItemsListView.UseCompatibleStateImageBehavior = False
        Me.classInitialItemsListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Items"
        Me.ColumnHeader4.Width = 164
        '
        'classInitialItemsContextMenuStrip
        '
        Me.classInitialItemsContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveItemToolStripMenuItem})
        Me.classInitialItemsContextMenuStrip.Name = "classInitialItemsContextMenuStrip"
        Me.classInitialItemsContextMenuStrip.Size = New System.Drawing.Size(145, 26)
        '
        'RemoveItemToolStripMenuItem
        '
        Me.RemoveItemToolStripMenuItem.Name = "RemoveItemToolStripMenuItem"
        Me.RemoveItemToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.RemoveItemToolStripMenuItem.Text = "Remove Item"
        '
        'classAddItemButton
        '
        Me.classAddItemButton.Location = New System.Drawing.Point(6, 46)
        Me.classAddItemButton.Name = "classAddItemButton"
        Me.classAddItemButton.Size = New System.Drawing.Size(168, 23)
        Me.classAddItemButton.TabIndex = 6
        Me.classAddItemButton.Text = "Add"
        Me.classAddItemButton.UseVisualStyleBackColor = True
        '
        'classInitialItemsComboBox
        '
        Me.classInitialItemsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.classInitialItemsComboBox.FormattingEnabled = True
        Me.classInitialItemsComboBox.Location = New System.Drawing.Point(6, 19)
        Me.classInitialItemsComboBox.Name = "classInitialItemsComboBox"
        Me.classInitialItemsComboBox.Size = New System.Drawing.Size(168, 21)
        Me.classInitialItemsComboBox.TabIndex = 5
        '
        'initialSkillsGroupBox
        '
        Me.initialSkillsGroupBox.Controls.Add(Me.classInitialSkillsListView)
        Me.initialSkillsGroupBox.Controls.Add(Me.addClassSkillButton)
        Me.initialSkillsGroupBox.Controls.Add(Me.classSkillComboBox)
        Me.initialSkillsGroupBox.Location = New System.Drawing.Point(216, 242)
        Me.initialSkillsGroupBox.Name = "initialSkillsGroupBox"
        Me.initialSkillsGroupBox.Size = New System.Drawing.Size(180, 224)
        Me.initialSkillsGroupBox.TabIndex = 8
        Me.initialSkillsGroupBox.TabStop = False
        Me.initialSkillsGroupBox.Text = "Initial Skills"
        '
        'classInitialSkillsListView
        '
        Me.classInitialSkillsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.classInitialSkillsListView.ContextMenuStrip = Me.classInitialSkillsContextMenuStrip
        Me.classInitialSkillsListView.FullRowSelect = True
        Me.classInitialSkillsListView.GridLines = True
        Me.classInitialSkillsListView.Location = New System.Drawing.Point(6, 75)
        Me.classInitialSkillsListView.Name = "classInitialSkillsListView"
        Me.classInitialSkillsListView.Size = New System.Drawing.Size(168, 142)
        Me.classInitialSkillsListView.TabIndex = 2
        Me.classInitialSkillsListView.UseCompatibleStateImageBehavior = False
        Me.classInitialSkillsListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Skill"
        Me.ColumnHeader3.Width = 164
        '
        'classInitialSkillsContextMenuStrip
        '
        Me.classInitialSkillsContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveSkillToolStripMenuItem})
        Me.classInitialSkillsContextMenuStrip.Name = "classInitialSkillsContextMenuStrip"
        Me.classInitialSkillsContextMenuStrip.Size = New System.Drawing.Size(142, 26)
        '
        'RemoveSkillToolStripMenuItem
        '
        Me.RemoveSkillToolStripMenuItem.Name = "RemoveSkillToolStripMenuItem"
        Me.RemoveSkillToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.RemoveSkillToolStripMenuItem.Text = "Remove Skill"
        '
        'addClassSkillButton
        '
        Me.addClassSkillButton.Location = New System.Drawing.Point(6, 46)
        Me.addClassSkillButton.Name = "addClassSkillButton"
        Me.addClassSkillButton.Size = New System.Drawing.Size(168, 23)
        Me.addClassSkillButton.TabIndex = 1
        Me.addClassSkillButton.Text = "Add"
        Me.addClassSkillButton.UseVisualStyleBackColor = True
        '
        'classSkillComboBox
        '
        Me.classSkillComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.classSkillComboBox.FormattingEnabled = True
        Me.classSkillComboBox.Location = New System.Drawing.Point(6, 19)
        Me.classSkillComboBox.Name = "classSkillComboBox"
        Me.classSkillComboBox.Size = New System.Drawing.Size(168, 21)
        Me.classSkillComboBox.TabIndex = 0
        '
        'clearClassButton
        '
        Me.clearClassButton.Location = New System.Drawing.Point(519, 117)
        Me.clearClassButton.Name = "clearClassButton"
        Me.clearClassButton.Size = New System.Drawing.Size(75, 23)
        Me.clearClassButton.TabIndex = 7
        Me.clearClassButton.Text = "Clear"
        Me.clearClassButton.UseVisualStyleBackColor = True
        '
        'updateClassButton
        '
        Me.updateClassButton.Location = New System.Drawing.Point(390, 117)
        Me.updateClassButton.Name = "updateClassButton"
        Me.updateClassButton.Size = New System.Drawing.Size(75, 23)
        Me.updateClassButton.TabIndex = 6
        Me.updateClassButton.Text = "Update"
        Me.updateClassButton.UseVisualStyleBackColor = True
        '
        'newClassButton
        '
        Me.newClassButton.Location = New System.Drawing.Point(309, 117)
        Me.newClassButton.Name = "newClassButton"
        Me.newClassButton.Size = New System.Drawing.Size(75, 23)
        Me.newClassButton.TabIndex = 5
        Me.newClassButton.Text = "New"
        Me.newClassButton.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(216, 70)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Description"
        '
        'classDescriptionTextBox
        '
        Me.classDescriptionTextBox.Location = New System.Drawing.Point(309, 45)
        Me.classDescriptionTextBox.Multiline = True
        Me.classDescriptionTextBox.Name = "classDescriptionTextBox"
        Me.classDescriptionTextBox.Size = New System.Drawing.Size(285, 66)
        Me.classDescriptionTextBox.TabIndex = 3
        '
        'classNameTextBox
        '
        Me.classNameTextBox.Location = New System.Drawing.Point(309, 19)
        Me.classNameTextBox.Name = "classNameTextBox"
        Me.classNameTextBox.Size = New System.Drawing.Size(285, 20)
        Me.classNameTextBox.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(216, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Class Name"
        '
        'classesListView
        '
        Me.classesListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.classesListView.ContextMenuStrip = Me.classesContextMenuStrip
        Me.classesListView.FullRowSelect = True
        Me.classesListView.GridLines = True
        Me.classesListView.Location = New System.Drawing.Point(6, 19)
        Me.classesListView.Name = "classesListView"
        Me.classesListView.Size = New System.Drawing.Size(204, 447)
        Me.classesListView.TabIndex = 0
        Me.classesListView.UseCompatibleStateImageBehavior = False
        Me.classesListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        Me.ColumnHeader1.Width = 50
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Class"
        Me.ColumnHeader2.Width = 150
        '
        'classesContextMenuStrip
        '
        Me.classesContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteClassToolStripMenuItem})
        Me.classesContextMenuStrip.Name = "classesContextMenuStrip"
        Me.classesContextMenuStrip.Size = New System.Drawing.Size(138, 26)
        '
        'DeleteClassToolStripMenuItem
        '
        Me.DeleteClassToolStripMenuItem.Name = "DeleteClassToolStripMenuItem"
        Me.DeleteClassToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.DeleteClassToolStripMenuItem.Text = "Delete Class"
        '
        'guildsGroupBox
        '
        Me.guildsGroupBox.Controls.Add(Me.updateGuildButton)
        Me.guildsGroupBox.Controls.Add(Me.newGuildButton)
        Me.guildsGroupBox.Controls.Add(Me.guildsListView)
        Me.guildsGroupBox.Controls.Add(Me.Label22)
        Me.guildsGroupBox.Controls.Add(Me.guildInitialClassComboBox)
        Me.guildsGroupBox.Controls.Add(Me.guildDescriptionTextBox)
        Me.guildsGroupBox.Controls.Add(Me.Label21)
        Me.guildsGroupBox.Controls.Add(Me.guildNameTextBox)
        Me.guildsGroupBox.Controls.Add(Me.Label20)
        Me.guildsGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.guildsGroupBox.Name = "guildsGroupBox"
        Me.guildsGroupBox.Size = New System.Drawing.Size(250, 472)
        Me.guildsGroupBox.TabIndex = 0
        Me.guildsGroupBox.TabStop = False
        Me.guildsGroupBox.Text = "Guilds"
        '
        'updateGuildButton
        '
        Me.updateGuildButton.Location = New System.Drawing.Point(169, 146)
        Me.updateGuildButton.Name = "updateGuildButton"
        Me.updateGuildButton.Size = New System.Drawing.Size(75, 23)
        Me.updateGuildButton.TabIndex = 8
        Me.updateGuildButton.Text = "Update"
        Me.updateGuildButton.UseVisualStyleBackColor = True
        '
        'newGuildButton
        '
        Me.newGuildButton.Location = New System.Drawing.Point(6, 146)
        Me.newGuildButton.Name = "newGuildButton"
        Me.newGuildButton.Size = New System.Drawing.Size(75, 23)
        Me.newGuildButton.TabIndex = 7
        Me.newGuildButton.Text = "New"
        Me.newGuildButton.UseVisualStyleBackColor = True
        '
        'guildsListView
        '
        Me.guildsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.guildsListView.ContextMenuStrip = Me.guildsContextMenuStrip
        Me.guildsListView.FullRowSelect = True
        Me.guildsListView.GridLines = True
        Me.guildsListView.Location = New System.Drawing.Point(6, 202)
        Me.guildsListView.Name = "guildsListView"
        Me.guildsListView.Size = New System.Drawing.Size(238, 264)
        Me.guildsListView.TabIndex = 6
        Me.guildsListView.UseCompatibleStateImageBehavior = False
        Me.guildsListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "ID"
        Me.ColumnHeader5.Width = 50
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Guild Name"
        Me.ColumnHeader6.Width = 182
        '
        'guildsContextMenuStrip
        '
        Me.guildsContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteGuildToolStripMenuItem})
        Me.guildsContextMenuStrip.Name = "guildsContextMenuStrip"
        Me.guildsContextMenuStrip.Size = New System.Drawing.Size(139, 26)
        '
        'DeleteGuildToolStripMenuItem
        '
        Me.DeleteGuildToolStripMenuItem.Name = "DeleteGuildToolStripMenuItem"
        Me.DeleteGuildToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.DeleteGuildToolStripMenuItem.Text = "Delete Guild"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 178)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(59, 13)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Initial Class"
        '
        'guildInitialClassComboBox
        '
        Me.guildInitialClassComboBox.FormattingEnabled = True
        Me.guildInitialClassComboBox.Location = New System.Drawing.Point(71, 175)
        Me.guildInitialClassComboBox.Name = "guildInitialClassComboBox"
        Me.guildInitialClassComboBox.Size = New System.Drawing.Size(173, 21)
        Me.guildInitialClassComboBox.TabIndex = 4
        '
        'guildDescriptionTextBox
        '
        Me.guildDescriptionTextBox.Location = New System.Drawing.Point(6, 71)
        Me.guildDescriptionTextBox.Multiline = True
        Me.guildDescriptionTextBox.Name = "guildDescriptionTextBox"
        Me.guildDescriptionTextBox.Size = New System.Drawing.Size(238, 69)
        Me.guildDescriptionTextBox.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 55)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(238, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Guild Description"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'guildNameTextBox
        '
        Me.guildNameTextBox.Location = New System.Drawing.Point(6, 32)
        Me.guildNameTextBox.Name = "guildNameTextBox"
        Me.guildNameTextBox.Size = New System.Drawing.Size(238, 20)
        Me.guildNameTextBox.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(238, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Guild Name"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'itemSkillTabPage
        '
        Me.itemSkillTabPage.Controls.Add(Me.itemsGroupBox)
        Me.itemSkillTabPage.Controls.Add(Me.skillsGroupBox)
        Me.itemSkillTabPage.Location = New System.Drawing.Point(4, 22)
        Me.itemSkillTabPage.Name = "itemSkillTabPage"
        Me.itemSkillTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.itemSkillTabPage.Size = New System.Drawing.Size(868, 484)
        Me.itemSkillTabPage.TabIndex = 2
        Me.itemSkillTabPage.Text = "Items/Skills"
        Me.itemSkillTabPage.UseVisualStyleBackColor = True
        '
        'itemsGroupBox
        '
        Me.itemsGroupBox.Controls.Add(Me.itemDefenceValueNumberBox)
        Me.itemsGroupBox.Controls.Add(Me.Label17)
        Me.itemsGroupBox.Controls.Add(Me.chargesItemComboBox)
        Me.itemsGroupBox.Controls.Add(Me.Label16)
        Me.itemsGroupBox.Controls.Add(Me.numChargesNumbericBox)
        Me.itemsGroupBox.Controls.Add(Me.Label15)
        Me.itemsGroupBox.Controls.Add(Me.itemKeyNumberNumericBox)
        Me.itemsGroupBox.Controls.Add(Me.Label14)
        Me.itemsGroupBox.Controls.Add(Me.itemHealingDiceButton)
        Me.itemsGroupBox.Controls.Add(Me.itemHealingDiceTextBox)
        Me.itemsGroupBox.Controls.Add(Me.Label13)
        Me.itemsGroupBox.Controls.Add(Me.itemDamageDiceButton)
        Me.itemsGroupBox.Controls.Add(Me.itemDamageDiceTextBox)
        Me.itemsGroupBox.Controls.Add(Me.Label12)
        Me.itemsGroupBox.Controls.Add(Me.requiredSkillComboBox)
        Me.itemsGroupBox.Controls.Add(Me.Label11)
        Me.itemsGroupBox.Controls.Add(Me.Label10)
        Me.itemsGroupBox.Controls.Add(Me.itemTypeComboBox)
        Me.itemsGroupBox.Controls.Add(Me.Label9)
        Me.itemsGroupBox.Controls.Add(Me.Label8)
        Me.itemsGroupBox.Controls.Add(Me.itemIconComboBox)
        Me.itemsGroupBox.Controls.Add(Me.itemImageComboBox)
        Me.itemsGroupBox.Controls.Add(Me.itemPictureBox)
        Me.itemsGroupBox.Controls.Add(Me.itemIconPictureBox)
        Me.itemsGroupBox.Controls.Add(Me.updateItemButton)
        Me.itemsGroupBox.Controls.Add(Me.newItemButton)
        Me.itemsGroupBox.Controls.Add(Me.itemDescriptionTextBox)
        Me.itemsGroupBox.Controls.Add(Me.Label7)
        Me.itemsGroupBox.Controls.Add(Me.itemNameTextBox)
        Me.itemsGroupBox.Controls.Add(Me.Label6)
        Me.itemsGroupBox.Controls.Add(Me.itemsListView)
        Me.itemsGroupBox.Location = New System.Drawing.Point(293, 6)
        Me.itemsGroupBox.Name = "itemsGroupBox"
        Me.itemsGroupBox.Size = New System.Drawing.Size(569, 472)
        Me.itemsGroupBox.TabIndex = 1
        Me.itemsGroupBox.TabStop = False
        Me.itemsGroupBox.Text = "Items"
        '
        'itemDefenceValueNumberBox
        '
        Me.itemDefenceValueNumberBox.Location = New System.Drawing.Point(258, 265)
        Me.itemDefenceValueNumberBox.Name = "itemDefenceValueNumberBox"
        Me.itemDefenceValueNumberBox.Size = New System.Drawing.Size(149, 20)
        Me.itemDefenceValueNumberBox.TabIndex = 32
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(180, 267)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(78, 13)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "Defence Value"
        '
        'chargesItemComboBox
        '
        Me.chargesItemComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chargesItemComboBox.FormattingEnabled = True
        Me.chargesItemComboBox.Location = New System.Drawing.Point(284, 357)
        Me.chargesItemComboBox.Name = "chargesItemComboBox"
        Me.chargesItemComboBox.Size = New System.Drawing.Size(123, 21)
        Me.chargesItemComboBox.TabIndex = 30
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(180, 357)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 13)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Charges Item"
        '
        'numChargesNumbericBox
        '
        Me.numChargesNumbericBox.Location = New System.Drawing.Point(284, 331)
        Me.numChargesNumbericBox.Name = "numChargesNumbericBox"
        Me.numChargesNumbericBox.Size = New System.Drawing.Size(123, 20)
        Me.numChargesNumbericBox.TabIndex = 28
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(180, 333)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 13)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Number of Charges"
        '
        'itemKeyNumberNumericBox
        '
        Me.itemKeyNumberNumericBox.Location = New System.Drawing.Point(258, 291)
        Me.itemKeyNumberNumericBox.Name = "itemKeyNumberNumericBox"
        Me.itemKeyNumberNumericBox.Size = New System.Drawing.Size(149, 20)
        Me.itemKeyNumberNumericBox.TabIndex = 26
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(180, 293)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "Key Number"
        '
        'itemHealingDiceButton
        '
        Me.itemHealingDiceButton.Location = New System.Drawing.Point(381, 236)
        Me.itemHealingDiceButton.Name = "itemHealingDiceButton"
        Me.itemHealingDiceButton.Size = New System.Drawing.Size(26, 23)
        Me.itemHealingDiceButton.TabIndex = 24
        Me.itemHealingDiceButton.Text = "..."
        Me.itemHealingDiceButton.UseVisualStyleBackColor = True
        '
        'itemHealingDiceTextBox
        '
        Me.itemHealingDiceTextBox.Location = New System.Drawing.Point(258, 238)
        Me.itemHealingDiceTextBox.Name = "itemHealingDiceTextBox"
        Me.itemHealingDiceTextBox.Size = New System.Drawing.Size(117, 20)
        Me.itemHealingDiceTextBox.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(180, 241)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Healing Dice"
        '
        'itemDamageDiceButton
        '
        Me.itemDamageDiceButton.Location = New System.Drawing.Point(381, 210)
        Me.itemDamageDiceButton.Name = "itemDamageDiceButton"
        Me.itemDamageDiceButton.Size = New System.Drawing.Size(26, 23)
        Me.itemDamageDiceButton.TabIndex = 21
        Me.itemDamageDiceButton.Text = "..."
        Me.itemDamageDiceButton.UseVisualStyleBackColor = True
        '
        'itemDamageDiceTextBox
        '
        Me.itemDamageDiceTextBox.Location = New System.Drawing.Point(258, 212)
        Me.itemDamageDiceTextBox.Name = "itemDamageDiceTextBox"
        Me.itemDamageDiceTextBox.Size = New System.Drawing.Size(117, 20)
        Me.itemDamageDiceTextBox.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(180, 215)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Damage Dice"
        '
        'requiredSkillComboBox
        '
        Me.requiredSkillComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.requiredSkillComboBox.FormattingEnabled = True
        Me.requiredSkillComboBox.Location = New System.Drawing.Point(180, 172)
        Me.requiredSkillComboBox.Name = "requiredSkillComboBox"
        Me.requiredSkillComboBox.Size = New System.Drawing.Size(113, 21)
        Me.requiredSkillComboBox.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(180, 156)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Requred Skill"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(177, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(116, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Item Type"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'itemTypeComboBox
        '
        Me.itemTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.itemTypeComboBox.FormattingEnabled = True
        Me.itemTypeComboBox.Location = New System.Drawing.Point(180, 129)
        Me.itemTypeComboBox.Name = "itemTypeComboBox"
        Me.itemTypeComboBox.Size = New System.Drawing.Size(113, 21)
        Me.itemTypeComboBox.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(410, 113)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(153, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Item Image"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(296, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Icon Image"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'itemIconComboBox
        '
        Me.itemIconComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.itemIconComboBox.FormattingEnabled = True
        Me.itemIconComboBox.Location = New System.Drawing.Point(299, 129)
        Me.itemIconComboBox.Name = "itemIconComboBox"
        Me.itemIconComboBox.Size = New System.Drawing.Size(108, 21)
        Me.itemIconComboBox.TabIndex = 10
        '
        'itemImageComboBox
        '
        Me.itemImageComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.itemImageComboBox.FormattingEnabled = True
        Me.itemImageComboBox.Location = New System.Drawing.Point(413, 129)
        Me.itemImageComboBox.Name = "itemImageComboBox"
        Me.itemImageComboBox.Size = New System.Drawing.Size(150, 21)
        Me.itemImageComboBox.TabIndex = 9
        '
        'itemPictureBox
        '
        Me.itemPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.itemPictureBox.Location = New System.Drawing.Point(413, 156)
        Me.itemPictureBox.Name = "itemPictureBox"
        Me.itemPictureBox.Size = New System.Drawing.Size(150, 250)
        Me.itemPictureBox.TabIndex = 8
        Me.itemPictureBox.TabStop = False
        '
        'itemIconPictureBox
        '
        Me.itemIconPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.itemIconPictureBox.Location = New System.Drawing.Point(329, 156)
        Me.itemIconPictureBox.Name = "itemIconPictureBox"
        Me.itemIconPictureBox.Size = New System.Drawing.Size(50, 50)
        Me.itemIconPictureBox.TabIndex = 7
        Me.itemIconPictureBox.TabStop = False
        '
        'updateItemButton
        '
        Me.updateItemButton.Location = New System.Drawing.Point(180, 87)
        Me.updateItemButton.Name = "updateItemButton"
        Me.updateItemButton.Size = New System.Drawing.Size(113, 23)
        Me.updateItemButton.TabIndex = 6
        Me.updateItemButton.Text = "Update"
        Me.updateItemButton.UseVisualStyleBackColor = True
        '
        'newItemButton
        '
        Me.newItemButton.Location = New System.Drawing.Point(180, 58)
        Me.newItemButton.Name = "newItemButton"
        Me.newItemButton.Size = New System.Drawing.Size(113, 23)
        Me.newItemButton.TabIndex = 5
        Me.newItemButton.Text = "New"
        Me.newItemButton.UseVisualStyleBackColor = True
        '
        'itemDescriptionTextBox
        '
        Me.itemDescriptionTextBox.Location = New System.Drawing.Point(299, 32)
        Me.itemDescriptionTextBox.Multiline = True
        Me.itemDescriptionTextBox.Name = "itemDescriptionTextBox"
        Me.itemDescriptionTextBox.Size = New System.Drawing.Size(264, 78)
        Me.itemDescriptionTextBox.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(391, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Item Description"
        '
        'itemNameTextBox
        '
        Me.itemNameTextBox.Location = New System.Drawing.Point(180, 32)
        Me.itemNameTextBox.Name = "itemNameTextBox"
        Me.itemNameTextBox.Size = New System.Drawing.Size(113, 20)
        Me.itemNameTextBox.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(209, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Item Name"
        '
        'itemsListView
        '
        Me.itemsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.itemIDColumnHeader, Me.itemNameColumnHeader})
        Me.itemsListView.ContextMenuStrip = Me.itemsContextMenuStrip
        Me.itemsListView.FullRowSelect = True
        Me.itemsListView.GridLines = True
        Me.itemsListView.Location = New System.Drawing.Point(6, 19)
        Me.itemsListView.Name = "itemsListView"
        Me.itemsListView.Size = New System.Drawing.Size(168, 447)
        Me.itemsListView.TabIndex = 0
        Me.itemsListView.UseCompatibleStateImageBehavior = False
        Me.itemsListView.View = System.Windows.Forms.View.Details
        '
        'itemIDColumnHeader
        '
        Me.itemIDColumnHeader.Text = "ID"
        Me.itemIDColumnHeader.Width = 50
        '
        'itemNameColumnHeader
        '
        Me.itemNameColumnHeader.Text = "Name"
        Me.itemNameColumnHeader.Width = 114
        '
        'itemsContextMenuStrip
        '
        Me.itemsContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteItemToolStripMenuItem})
        Me.itemsContextMenuStrip.Name = "itemsContextMenuStrip"
        Me.itemsContextMenuStrip.Size = New System.Drawing.Size(135, 26)
        '
        'DeleteItemToolStripMenuItem
        '
        Me.DeleteItemToolStripMenuItem.Name = "DeleteItemToolStripMenuItem"
        Me.DeleteItemToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.DeleteItemToolStripMenuItem.Text = "Delete Item"
        '
        'skillsGroupBox
        '
        Me.skillsGroupBox.Controls.Add(Me.skillsListView)
        Me.skillsGroupBox.Controls.Add(Me.updateSkillButton)
        Me.skillsGroupBox.Controls.Add(Me.newSkillButton)
        Me.skillsGroupBox.Controls.Add(Me.skillDescriptionTextBox)
        Me.skillsGroupBox.Controls.Add(Me.Label5)
        Me.skillsGroupBox.Controls.Add(Me.skillNameTextBox)
        Me.skillsGroupBox.Controls.Add(Me.Label4)
        Me.skillsGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.skillsGroupBox.Name = "skillsGroupBox"
        Me.skillsGroupBox.Size = New System.Drawing.Size(281, 472)
        Me.skillsGroupBox.TabIndex = 0
        Me.skillsGroupBox.TabStop = False
        Me.skillsGroupBox.Text = "Skills"
        '
        'skillsListView
        '
        Me.skillsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.skillNameColumnHeader, Me.skillDescriptionColumnHeader})
        Me.skillsListView.ContextMenuStrip = Me.skillsContextMenuStrip
        Me.skillsListView.FullRowSelect = True
        Me.skillsListView.GridLines = True
        Me.skillsListView.Location = New System.Drawing.Point(6, 151)
        Me.skillsListView.Name = "skillsListView"
        Me.skillsListView.Size = New System.Drawing.Size(269, 315)
        Me.skillsListView.TabIndex = 6
        Me.skillsListView.UseCompatibleStateImageBehavior = False
        Me.skillsListView.View = System.Windows.Forms.View.Details
        '
        'skillNameColumnHeader
        '
        Me.skillNameColumnHeader.Text = "Name"
        Me.skillNameColumnHeader.Width = 100
        '
        'skillDescriptionColumnHeader
        '
        Me.skillDescriptionColumnHeader.Text = "Description"
        Me.skillDescriptionColumnHeader.Width = 165
        '
        'skillsContextMenuStrip
        '
        Me.skillsContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteSkillToolStripMenuItem})
        Me.skillsContextMenuStrip.Name = "skillsContextMenuStrip"
        Me.skillsContextMenuStrip.Size = New System.Drawing.Size(132, 26)
        '
        'DeleteSkillToolStripMenuItem
        '
        Me.DeleteSkillToolStripMenuItem.Name = "DeleteSkillToolStripMenuItem"
        Me.DeleteSkillToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.DeleteSkillToolStripMenuItem.Text = "Delete Skill"
        '
        'updateSkillButton
        '
        Me.updateSkillButton.Location = New System.Drawing.Point(175, 122)
        Me.updateSkillButton.Name = "updateSkillButton"
        Me.updateSkillButton.Size = New System.Drawing.Size(100, 23)
        Me.updateSkillButton.TabIndex = 5
        Me.updateSkillButton.Text = "Update"
        Me.updateSkillButton.UseVisualStyleBackColor = True
        '
        'newSkillButton
        '
        Me.newSkillButton.Location = New System.Drawing.Point(6, 122)
        Me.newSkillButton.Name = "newSkillButton"
        Me.newSkillButton.Size = New System.Drawing.Size(100, 23)
        Me.newSkillButton.TabIndex = 4
        Me.newSkillButton.Text = "New"
        Me.newSkillButton.UseVisualStyleBackColor = True
        '
        'skillDescriptionTextBox
        '
        Me.skillDescriptionTextBox.Location = New System.Drawing.Point(6, 71)
        Me.skillDescriptionTextBox.Multiline = True
        Me.skillDescriptionTextBox.Name = "skillDescriptionTextBox"
        Me.skillDescriptionTextBox.Size = New System.Drawing.Size(269, 45)
        Me.skillDescriptionTextBox.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(269, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Description"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'skillNameTextBox
        '
        Me.skillNameTextBox.Location = New System.Drawing.Point(6, 32)
        Me.skillNameTextBox.Name = "skillNameTextBox"
        Me.skillNameTextBox.Size = New System.Drawing.Size(269, 20)
        Me.skillNameTextBox.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(269, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusToolStripLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 542)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(890, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'statusToolStripLabel
        '
        Me.statusToolStripLabel.Name = "statusToolStripLabel"
        Me.statusToolStripLabel.Size = New System.Drawing.Size(0, 17)
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Location = New System.Drawing.Point(6, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(370, 341)
        Me.Panel3.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(370, 341)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(6, 353)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(373, 33)
        Me.Panel4.TabIndex = 0
        '
        'adminForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 564)
        Me.Controls.Add(Me.mainTabControl)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "adminForm"
        Me.ShowIcon = False
        Me.Text = "Adminstrator Console"
        Me.mainTabControl.ResumeLayout(False)
        Me.userManagementTabPage.ResumeLayout(False)
        Me.userListGroupBox.ResumeLayout(False)
        Me.usersContextMenuStrip.ResumeLayout(False)
        Me.characterManagementTabPage.ResumeLayout(False)
        Me.charsContextMenuStrip.ResumeLayout(False)
        Me.characterBuilderTabPage.ResumeLayout(False)
        Me.charGenTabControl.ResumeLayout(False)
        Me.raceTabPage.ResumeLayout(False)
        Me.raceDetailsGroupBox.ResumeLayout(False)
        Me.raceDetailsGroupBox.PerformLayout()
        CType(Me.raceIntModNumBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.raceDexModNumBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.raceStrModNumberBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.racePortrait5PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.racePortrait1PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.racePortrait6PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.racePortrait4PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.racePortrait3PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.racePortrait2PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.raceImageGroupBox.ResumeLayout(False)
        Me.raceImageGroupBox.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.raceImagePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.racesGroupBox.ResumeLayout(False)
        Me.racesContextMenuStrip.ResumeLayout(False)
        Me.classTabPage.ResumeLayout(False)
        Me.classesGroupBox.ResumeLayout(False)
        Me.classesGroupBox.PerformLayout()
        Me.classMinimumAttrGroupBox.ResumeLayout(False)
        Me.classMinimumAttrGroupBox.PerformLayout()
        CType(Me.classMinIntNumberBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.classMinDexNumberBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.classMinStrNumberBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.initialItemsGroupBox.ResumeLayout(False)
        Me.classInitialItemsContextMenuStrip.ResumeLayout(False)
        Me.initialSkillsGroupBox.ResumeLayout(False)
        Me.classInitialSkillsContextMenuStrip.ResumeLayout(False)
        Me.classesContextMenuStrip.ResumeLayout(False)
        Me.guildsGroupBox.ResumeLayout(False)
        Me.guildsGroupBox.PerformLayout()
        Me.guildsContextMenuStrip.ResumeLayout(False)
        Me.itemSkillTabPage.ResumeLayout(False)
        Me.itemsGroupBox.ResumeLayout(False)
        Me.itemsGroupBox.PerformLayout()
        CType(Me.itemDefenceValueNumberBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numChargesNumbericBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.itemKeyNumberNumericBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.itemPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.itemIconPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.itemsContextMenuStrip.ResumeLayout(False)
        Me.skillsGroupBox.ResumeLayout(False)
        Me.skillsGroupBox.PerformLayout()
        Me.skillsContextMenuStrip.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
