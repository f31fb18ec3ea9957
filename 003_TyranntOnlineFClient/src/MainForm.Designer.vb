<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mainForm))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.statusToolStripLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.charactersGroupBox = New System.Windows.Forms.GroupBox
        Me.charactersListView = New System.Windows.Forms.ListView
        Me.characterNameColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.raceColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.classColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.socialGroupBox = New System.Windows.Forms.GroupBox
        Me.usersListView = New System.Windows.Forms.ListView
        Me.socialToolStrip = New System.Windows.Forms.ToolStrip
        Me.refreshSocialToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.welcomeSocialToolStripLabel = New System.Windows.Forms.ToolStripLabel
        Me.mainToolStrip = New System.Windows.Forms.ToolStrip
        Me.logoutToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.newCharacterToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.charactersContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1.SuspendLayout()
        Me.charactersGroupBox.SuspendLayout()
        Me.socialGroupBox.SuspendLayout()
        Me.socialToolStrip.SuspendLayout()
        Me.mainToolStrip.SuspendLayout()
        Me.charactersContextMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusToolStripLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 542)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "statusStrip"
        '
        'statusToolStripLabel
        '
        Me.statusToolStripLabel.Name = "statusToolStripLabel"
        Me.statusToolStripLabel.Size = New System.Drawing.Size(0, 17)
        '
        'charactersGroupBox
        '
        Me.charactersGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.charactersGroupBox.Controls.Add(Me.charactersListView)
        Me.charactersGroupBox.Location = New System.Drawing.Point(12, 28)
        Me.charactersGroupBox.Name = "charactersGroupBox"
        Me.charactersGroupBox.Size = New System.Drawing.Size(376, 511)
        Me.charactersGroupBox.TabIndex = 2
        Me.charactersGroupBox.TabStop = False
        Me.charactersGroupBox.Text = "Characters"
        '
        'charactersListView
        '
        Me.charactersListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.characterNameColumnHeader, Me.raceColumnHeader, Me.classColumnHeader})
        Me.charactersListView.ContextMenuStrip = Me.charactersContextMenuStrip
        Me.charactersListView.FullRowSelect = True
        Me.charactersListView.GridLines = True
        Me.charactersListView.Location = New System.Drawing.Point(6, 19)
        Me.charactersListView.Name = "charactersListView"
        Me.charactersListView.Size = New System.Drawing.Size(364, 492)
        Me.charactersListView.TabIndex = 0
        Me.charactersListView.UseCompatibleStateImageBehavior = False
        Me.charactersListView.View = System.Windows.Forms.View.Details
        '
        'characterNameColumnHeader
        '
        Me.characterNameColumnHeader.Text = "Name"
        Me.characterNameColumnHeader.Width = 120
        '
        'raceColumnHeader
        '
        Me.raceColumnHeader.Text = "Race"
        Me.raceColumnHeader.Width = 120
        '
        'classColumnHeader
        '
        Me.classColumnHeader.Text = "Class"
        Me.classColumnHeader.Width = 120
        '
        'socialGroupBox
        '
        Me.socialGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.socialGroupBox.Controls.Add(Me.usersListView)
        Me.socialGroupBox.Controls.Add(Me.socialToolStrip)
        Me.socialGroupBox.Location = New System.Drawing.Point(503, 28)
        Me.socialGroupBox.Name = "socialGroupBox"
        Me.socialGroupBox.Size = New System.Drawing.Size(269, 511)
        Me.socialGroupBox.TabIndex = 3
        Me.socialGroupBox.TabStop = False
        Me.socialGroupBox.Text = "Social Panel"
        '
        'usersListView
        '
        Me.usersListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.usersListView.FullRowSelect = True
        Me.usersListView.GridLines = True
        Me.usersListView.Location = New System.Drawing.Point(3, 41)
        Me.usersListView.Name = "usersListView"
        Me.usersListView.Size = New System.Drawing.Size(263, 467)
        Me.usersListView.TabIndex = 0
        Me.usersListView.UseCompatibleStateImageBehavior = False
        Me.usersListView.View = System.Windows.Forms.View.Details
        '
        'socialToolStrip
        '
        Me.socialToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.refreshSocialToolStripButton, Me.ToolStripSeparator2, Me.welcomeSocialToolStripLabel})
        Me.socialToolStrip.Location = New System.Drawing.Point(3, 16)
        Me.socialToolStrip.Name = "socialToolStrip"
        Me.socialToolStrip.Size = New System.Drawing.Size(263, 25)
        Me.socialToolStrip.TabIndex = 1
        '
        'refreshSocialToolStripButton
        '
        Me.refreshSocialToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.refreshSocialToolStripButton.Image = CType(resources.GetObject("refreshSocialToolStripButton.Image"), System.Drawing.Image)
        Me.refreshSocialToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.refreshSocialToolStripButton.Name = "refreshSocialToolStripButton"
        Me.refreshSocialToolStripButton.Size = New System.Drawing.Size(71, 22)
        Me.refreshSocialToolStripButton.Text = "Refresh List"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'welcomeSocialToolStripLabel
        '
        Me.welcomeSocialToolStripLabel.Name = "welcomeSocialToolStripLabel"
        Me.welcomeSocialToolStripLabel.Size = New System.Drawing.Size(0, 22)
        '
        'mainToolStrip
        '
        Me.mainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.logoutToolStripButton, Me.ToolStripSeparator1, Me.newCharacterToolStripButton})
        Me.mainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.mainToolStrip.Name = "mainToolStrip"
        Me.mainToolStrip.Size = New System.Drawing.Size(784, 25)
        Me.mainToolStrip.TabIndex = 1
        '
        'logoutToolStripButton
        '
        Me.logoutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.logoutToolStripButton.Image = CType(resources.GetObject("logoutToolStripButton.Image"), System.Drawing.Image)
        Me.logoutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.logoutToolStripButton.Name = "logoutToolStripButton"
        Me.logoutToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.logoutToolStripButton.Text = "Logout"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'newCharacterToolStripButton
        '
        Me.newCharacterToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.newCharacterToolStripButton.Image = CType(resources.GetObject("newCharacterToolStripButton.Image"), System.Drawing.Image)
        Me.newCharacterToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.newCharacterToolStripButton.Name = "newCharacterToolStripButton"
        Me.newCharacterToolStripButton.Size = New System.Drawing.Size(89, 22)
        Me.newCharacterToolStripButton.Text = "New Character"
        Me.newCharacterToolStripButton.ToolTipText = "New Character"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(394, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(103, 511)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'charactersContextMenuStrip
        '
        Me.charactersContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.charactersContextMenuStrip.Name = "charactersContextMenuStrip"
        Me.charactersContextMenuStrip.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'mainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 564)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.socialGroupBox)
        Me.Controls.Add(Me.charactersGroupBox)
        Me.Controls.Add(Me.mainToolStrip)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "mainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tyrannt Online"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.charactersGroupBox.ResumeLayout(False)
        Me.socialGroupBox.ResumeLayout(False)
        Me.socialGroupBox.PerformLayout()
        Me.socialToolStrip.ResumeLayout(False)
        Me.socialToolStrip.PerformLayout()
        Me.mainToolStrip.ResumeLayout(False)
        Me.mainToolStrip.PerformLayout()
        Me.charactersContextMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents charactersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents socialGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents usersListView As System.Windows.Forms.ListView
    Friend WithEvents socialToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents refreshSocialToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents welcomeSocialToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents statusToolStripLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents logoutToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents newCharacterToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents charactersListView As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents characterNameColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents raceColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents classColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents charactersContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
